''' <summary>
''' The jobs that start the outside tools (their stand-ins in prg\): compile and run, debug, export,
''' IntyColor, the BurgerTime editor, Bin2Rom and the jzIntv page with the debugger window.
''' </summary>
Public Class Acessorios
    Implements IDisposable
    Private Const Programa As String = "CLS" & vbCrLf & "PRINT AT 0, ""HELLO""" & vbCrLf & "loop: WAIT" & vbCrLf & "GOTO loop" & vbCrLf

    ' A new project (no code tab, title "IntelliTool"), whatever the state the other tests left.
    Private Shared Sub NovoProjeto()
        Dim F = Principal()
        Dim Respostas() As Object = {}
        If F.tabCodigo.TabCount > 0 Or F.Text <> "IntelliTool" Then Respostas = {If(F.Text.EndsWith("*"), "No", "Yes")}
        Responde(Sub() modPrincipal.LimpaTudo(0), Respostas)
        F.tabGeral.SelectedIndex = 0
    End Sub

    ' Each test leaves the window as a new project on the code page.
    Public Sub Dispose() Implements IDisposable.Dispose
        NovoProjeto()
    End Sub

    Private Shared Function NovoCodigo(Texto As String) As Object
        Dim F = Principal()
        NovoProjeto()
        F.btnCodigoNovo.PerformClick()
        Dim Caixa As Object = Nothing
        modPrincipal.EncontraCaixaTxtAtual(Caixa)
        Caixa.Text = Texto
        Return Caixa
    End Function

    ' Runs Verifica on the dialog of type T that Abre opens, then Fecha closes it. A check that fails
    ' is raised once the dialog is gone (inside it, the program's own error handler would catch it).
    ' Only that dialog is answered, once: the debugger and the search window pump messages while they
    ' close, and a general answerer would take the window below them for an unexpected dialog.
    Private Shared Sub NaJanela(Of T As Form)(Abre As Action, Verifica As Action(Of T), Fecha As Action(Of T))
        Dim Falha As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim Aberta As Boolean
        Dim Relogio As New Timer With {.Interval = 100}
        AddHandler Relogio.Tick,
            Sub()
                Dim Dialogo As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                If Dialogo Is Nothing Then Exit Sub
                Relogio.Stop()
                Aberta = True
                Try
                    Verifica(Dialogo)
                Catch Ex As Exception
                    Falha = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Ex)
                End Try
                If Not Dialogo.IsDisposed Then Fecha(Dialogo)
            End Sub
        Relogio.Start()
        Try
            Abre()
        Finally
            Relogio.Dispose()
        End Try
        If Falha IsNot Nothing Then Falha.Throw()
        Assert.True(Aberta, GetType(T).Name & " did not open")
    End Sub

    Private Shared Sub Depura(Abre As Action, Verifica As Action(Of frmDebug))
        NaJanela(Abre, Verifica, Sub(D) D.menDebugBotoesCancela.PerformClick())
    End Sub

    ' Raises a control's own event (mouse, keys, focus) as the user's action does.
    Private Shared Sub Evento(Alvo As Object, Nome As String, Args As EventArgs)
        Alvo.GetType().GetMethod(Nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Alvo, {Args})
    End Sub

    Private Shared Function Total(D As frmDebug) As Integer
        Return D.lstExecutar.Items.Count + D.lstDebugBreakList.Items.Count + D.lstDebugStateMemory.Items.Count + D.lstDebugStateWtchList.Items.Count + D.txtDebugGram.TextLength
    End Function

    ' Clicks in the debugger as the user does (its tab pages brought to the front first) and waits
    ' until the emulator's reply has arrived.
    Private Shared Sub Clica(D As frmDebug, Controle As Control, Optional P1 As String = Nothing, Optional P2 As String = "", Optional Escolhido As String = Nothing)
        If P1 IsNot Nothing Then D.txtDebugParm1.Text = P1 : D.txtDebugParm2.Text = P2
        Dim Pai As Control = Controle.Parent
        Do Until Pai Is Nothing
            If TypeOf Pai Is TabPage Then CType(Pai.Parent, TabControl).SelectedTab = Pai
            Pai = Pai.Parent
        Loop
        Dim Antes = Total(D), Ultimo = Antes, Quieto = Now, Limite = Now.AddSeconds(10)
        If TypeOf Controle Is CheckBox Then
            CType(Controle, CheckBox).Checked = Not CType(Controle, CheckBox).Checked
        ElseIf Escolhido IsNot Nothing Then
            Responde(Sub() CType(Controle, Button).PerformClick(), Escolhido)
        Else
            CType(Controle, Object).PerformClick()
        End If
        Do While Now < Limite And (Ultimo = Antes Or (Now - Quieto).TotalMilliseconds < 300)
            Application.DoEvents() : Threading.Thread.Sleep(20)
            If Total(D) <> Ultimo Then Ultimo = Total(D) : Quieto = Now
        Loop
    End Sub

    Private Shared Sub Espera(Pronto As Func(Of Boolean))
        Dim Limite = Now.AddSeconds(10)
        Do Until Pronto() Or Now > Limite
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Ultima(D As frmDebug, Optional Antes As Integer = 0) As String
        Return D.lstExecutar.Items(D.lstExecutar.Items.Count - 1 - Antes)
    End Function

    Private Shared Function Linhas(Lista As ListBox) As String
        Return String.Join(vbLf, Lista.Items.Cast(Of String))
    End Function

#Region "Código: testar, depurar, exportar"
    <Fact>
    Public Sub CompilaEExecutaPreencheOsLogs()
        Dim F = Principal()
        NovoCodigo(Programa)
        Responde(Sub() F.btnCodigoTestar.PerformClick())
        Assert.Contains("4 statements", F.txtCodigoLogBasic.Text)
        Assert.Equal(Color.Transparent, F.tabLogBasic.BackColor)
        Assert.Contains("ERRORS DETECTED 0", F.txtCodigoLogAS1600.Text)
        Assert.Contains(";[2] PRINT AT 0, ""HELLO""", F.txtCodigoLogAS1600.Text)
        Assert.Contains(F.txtCodigoLogLST.Lines, Function(l) l.StartsWith("5005  ") And l.Contains("PRINT AT 0"))
        Assert.Contains("$0000 - $0007 = $5000 - 5007 [7]", F.txtCodigoLogCFG.Text)
        ' The last command is the emulator's, with the program and the BIOS files.
        Dim Comandos() As String = Split(F.txtCodigoLogPath.Text, vbNewLine & vbNewLine)
        Assert.Matches("jzintv\.exe"" ""[^""]*Temp_IntelliTool\.bin"" -z1 -f0 -v0 -s0 -e ""[^""]*exec\.bin"" -g ""[^""]*grom\.bin"" -c0 --gfx-palette=default_ntsc$", Comandos(2))
        ' An INCLUDE of an open tab on the last line: that tab's code takes its place.
        File.WriteAllText(Arquivo("sub.bas"), "PRINT AT 20, ""OI""")
        NovoCodigo(Programa & "INCLUDE ""sub.bas""")
        Responde(Sub() modPrincipal.CriaTab("sub.bas", Arquivo("sub.bas").Replace("/", "\")))
        F.tabCodigo.SelectedIndex = 0
        Responde(Sub() F.btnCodigoTestar.PerformClick())
        Dim Compilado = File.ReadAllText(Arquivo("Temp_IntelliTool.bas"))
        Assert.Contains("PRINT AT 20, ""OI""", Compilado)
        Assert.DoesNotContain("INCLUDE", Compilado)
    End Sub

    <Fact>
    Public Sub ErroDeCompilacaoPintaOLogENaoExecuta()
        Dim F = Principal()
        Dim Caixa = NovoCodigo("CLS" & vbCrLf & "PRINT AT 0, ""HELLO" & vbCrLf)
        Responde(Sub() F.btnCodigoTestar.PerformClick())
        Assert.Equal(Color.Red, F.tabLogBasic.BackColor)
        Assert.Contains("Error: unterminated string in line 2", F.txtCodigoLogBasic.Text)
        Assert.True(F.btnCodigoLog.Checked)
        Assert.DoesNotContain("jzintv", F.txtCodigoLogPath.Text)
        ' The assembler's errors: its tab turns red and the listing's ERROR lines join its log.
        F.btnCodigoAsm.PerformClick()
        Caixa.Text = vbTab & "ORG $5000" & vbCrLf & "x:" & vbTab & "DECLE nada" & vbCrLf
        Responde(Sub() F.btnCodigoTestar.PerformClick())
        Assert.Equal(Color.Red, F.tabLogAS1600.BackColor)
        Assert.Contains("ERRORS DETECTED 1", F.txtCodigoLogAS1600.Text)
        Assert.Contains("ERROR - line 2: bad or undefined value 'nada'", F.txtCodigoLogAS1600.Text)
        Assert.DoesNotContain("jzintv", F.txtCodigoLogPath.Text)
        ' Mended, it runs and the tab is no longer red.
        Caixa.Text = vbTab & "ORG $5000" & vbCrLf & "x:" & vbTab & "DECLE 1,2" & vbCrLf
        Responde(Sub() F.btnCodigoTestar.PerformClick())
        Assert.Equal(Color.Transparent, F.tabLogAS1600.BackColor)
        Assert.Contains("jzintv", F.txtCodigoLogPath.Text)
        ' Without the BIOS nothing is compiled: message 547 names the missing file.
        File.Move(Arquivo("prg/grom.bin"), Arquivo("prg/grom.tmp"))
        Try
            Dim Vistos = Responde(Sub() F.btnCodigoTestar.PerformClick(), "OK")
            Assert.EndsWith("\prg\grom.bin", Vistos(0))
        Finally
            File.Move(Arquivo("prg/grom.tmp"), Arquivo("prg/grom.bin"))
        End Try
    End Sub

    <Fact>
    Public Sub ExportaOBinEOCfg()
        Dim F = Principal()
        NovoCodigo(Programa)
        Responde(Sub() F.btnCodigoExportar.PerformClick(), "Cancel")
        Dim Destino = Arquivo("exportado.bin")
        Assert.False(File.Exists(Destino))
        Responde(Sub() F.btnCodigoExportar.PerformClick(), Destino)
        Assert.Equal(File.ReadAllBytes(Arquivo("Temp_IntelliTool.bin")), File.ReadAllBytes(Destino))
        Assert.Contains("$0000 - $0007 = $5000", File.ReadAllText(Arquivo("exportado.cfg")))
        ' A .int name: the ROM under it, the .cfg beside it.
        Responde(Sub() F.btnCodigoExportar.PerformClick(), Arquivo("jogo.int"))
        Assert.Equal(File.ReadAllBytes(Arquivo("Temp_IntelliTool.bin")), File.ReadAllBytes(Arquivo("jogo.int")))
        Assert.Contains("$0000 - $0007 = $5000", File.ReadAllText(Arquivo("jogo.cfg")))
    End Sub

    <Fact>
    Public Sub DepuraResponde()
        Dim F = Principal()
        NovoCodigo(Programa)
        F.btnCodigoDebug.Checked = True
        Depura(Sub() F.btnCodigoTestar.PerformClick(),
                Sub(D As frmDebug)
                    Espera(Function() D.lstExecutar.Items.Count >= 3)
                    ' The value boxes keep their width (Mono sizes a toolbar text box by its text).
                    Assert.Equal(60, D.txtDebugParm1.Bounds.Width)
                    Assert.StartsWith("Debugger ready: 5 source lines", D.lstExecutar.Items(1))
                    Clica(D, D.btnDebugRunStep, "2")
                    Assert.EndsWith("PRINT AT 0, ""HELLO       22", Ultima(D))
                    Clica(D, D.btnDebugBreakSet, "5006")
                    Clica(D, D.btnDebugBreakList)
                    Assert.Equal("breakpoints: 1 set" & vbLf & ">> $5006 label_LOOP", Linhas(D.lstDebugBreakList))
                    Clica(D, D.btnDebugRunRun, "")
                    Assert.Equal("Hit breakpoint at $5006", Ultima(D, 1))
                    ' Memory: 64 words (sent as 40 hex) in the Memory list; the box keeps 64, so a
                    ' second click asks for as many again (a blank row between the two).
                    Clica(D, D.btnDebugStateMemory, "5000")
                    Assert.Equal("64", D.txtDebugParm2.Text)
                    Assert.Equal(8, D.lstDebugStateMemory.Items.Count)
                    Assert.StartsWith("5000:  004E 0065 0077 0000", D.lstDebugStateMemory.Items(0))
                    Clica(D, D.btnDebugStateMemory)
                    Assert.Equal(17, D.lstDebugStateMemory.Items.Count)
                    Clica(D, D.btnDebugStateUnassemble, "label_LOOP", "2")
                    Assert.Equal("$5007:  0341  GOTO loop", Ultima(D))
                    ' Quit ends the emulator; later commands are not sent, and the window closes.
                    Clica(D, D.btnDebugRunQuit)
                    Assert.Equal("Exiting.", Ultima(D))
                    Dim Limite = Now.AddSeconds(1)
                    Espera(Function() Now > Limite)
                    D.btnDebugRunStep.PerformClick()
                    Assert.Equal("Exiting.", Ultima(D))
                    D.menDebugBotoesCancela.PerformClick()
                End Sub)
        Assert.Equal(FormWindowState.Normal, F.WindowState)
        Assert.True(F.Enabled)
        Assert.False(F.btnCodigoDebug.Checked)
        Assert.Contains("--src-map=", F.txtCodigoLogPath.Text)
    End Sub
#End Region

#Region "IntyColor"
    <Fact>
    Public Sub IntyColorConverteEInsere()
        Dim F = Principal()
        Dim Caixa = NovoCodigo("")
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 0
        Dim Bmp = Arquivo("figura.bmp")
        Using Figura As New Bitmap(16, 8)
            For x = 0 To 15
                For y = 0 To 7
                    Figura.SetPixel(x, y, If(x < 8 And y < 2, Color.White, Color.Black))
                Next
            Next
            Figura.Save(Bmp, Imaging.ImageFormat.Bmp)
        End Using
        Assert.Empty(Responde(Sub() F.btnIntycolorAbrir.PerformClick(), Bmp))
        Assert.True(F.btnIntycolorIntycolor.Enabled And F.btnCodigoIntycolorInserir.Enabled)
        F.btnIntycolorParmsReport.Checked = True
        F.cmbIntycolorTelaNome.Text = "fundo"
        Responde(Sub() F.btnIntycolorIntycolor.PerformClick())
        Assert.Equal(Color.Transparent, F.tabIntycolorLog1.BackColor)
        Assert.StartsWith("Used 2 GRAM cards", F.txtIntycolorLog1.Lines(1))
        ' The extra options box takes any key, "-" too.
        Dim Tecla As New KeyPressEventArgs("-"c)
        Evento(F.btnIntycolorParmsParmsTxt.TextBox, "OnKeyPress", Tecla)
        Assert.Equal("-"c, Tecla.KeyChar)
        Dim Codigo = F.txtIntycolorLog2.Text
        Assert.Contains("bitmaps_fundo:" & vbLf & vbTab & "DATA $FFFF,$0000,$0000,$0000" & vbLf & vbTab & "DATA $0000,$0000,$0000,$0000", Codigo.Replace(vbCr, ""))
        Assert.Contains(vbLf & "fundo:" & vbLf & vbTab & "DATA $0807,$080F", Codigo.Replace(vbCr, ""))
        F.picIntycolorReport.Load()
        Assert.Equal(16, F.picIntycolorReport.Image.Width)
        ' The code goes into the editor at the caret.
        F.btnCodigoIntycolorInserir.PerformClick()
        Assert.Equal(Codigo.Replace(vbCr, ""), Caixa.Text.Replace(vbCr, ""))
        ' Grid and clear.
        F.btnIntycolorIntycolorGrade.PerformClick()
        Assert.True(F.picIntycolorBmpGrade.Visible)
        F.btnIntycolorIntycolorGrade.PerformClick()
        F.btnIntycolorLimpar.PerformClick()
        Assert.Equal("", F.txtIntycolorLog1.Text & F.txtIntycolorLog2.Text)
        Assert.False(F.btnIntycolorIntycolor.Enabled Or F.btnCodigoIntycolorInserir.Enabled)
    End Sub

    <Fact>
    Public Sub IntyColorRecusaOQueNaoConverte()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 0
        File.WriteAllText(Arquivo("texto.bmp"), "not a picture")
        Dim Vistos = Responde(Sub() F.btnIntycolorAbrir.PerformClick(), Arquivo("texto.bmp"), "OK")
        Assert.EndsWith("texto.bmp", Vistos(0))
        ' A picture IntyColor cannot cut into cards: the log tab turns red and the code is kept.
        Using Figura As New Bitmap(12, 8)
            Figura.Save(Arquivo("torta.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        Responde(Sub() F.btnIntycolorAbrir.PerformClick(), Arquivo("torta.bmp"))
        F.txtIntycolorLog2.Text = "anterior"
        Responde(Sub() F.btnIntycolorIntycolor.PerformClick())
        Assert.Equal(Color.Red, F.tabIntycolorLog1.BackColor)
        Assert.Contains("Error: the size is not a multiple of 8 pixels", F.txtIntycolorLog1.Text)
        Assert.Equal("anterior", F.txtIntycolorLog2.Text)
        ' With no converter the log is one line, the command's error: red as well.
        SemConversor(Sub() F.btnIntycolorIntycolor.PerformClick())
        Assert.Equal(Color.Red, F.tabIntycolorLog1.BackColor)
        Assert.Contains("is not recognized", F.txtIntycolorLog1.Text)
        F.btnIntycolorLimpar.PerformClick()
    End Sub
#End Region

#Region "BurgerTime"
    <Fact>
    Public Sub BurgerTimeTestaExportaEExtrai()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 2
        Responde(Sub() F.btnBurgerPadrao.PerformClick())
        Assert.Equal("BTLevels.txt", F.txtTelaBurgerArquivo.Text)
        Assert.Equal(0, F.cmbTelaBurgerNome.SelectedIndex)
        Assert.NotNull(F.picTelaBurger.Image)
        Dim Niveis = F.lstTelaBurger.Items.Cast(Of String).ToList()
        Assert.Equal(8, Niveis.Count)
        Responde(Sub() F.btnBurgerTestar.PerformClick())
        Assert.Contains("success!", F.txtBurgerLog.Text)
        Assert.Equal(Color.Transparent, F.tabBurgerLog1.BackColor)
        ' Export: the ROM under the name offered (the levels file's, as .bin).
        Dim Rom = Arquivo("BTLevels.bin")
        Responde(Sub() F.btnBurgerExportar.PerformClick(), Rom)
        Assert.Equal(File.ReadAllBytes(Arquivo("Temp_BT_newlevels.bin")), File.ReadAllBytes(Rom))
        ' Extracting the levels of that ROM gives them back.
        F.lstTelaBurger.Items(3) = StrDup(360, "0")
        Responde(Sub() F.btnBurgerExtrair.PerformClick(), Rom)
        Assert.Contains("8 screens extracted", F.txtBurgerLog.Text)
        Assert.Equal(Niveis, F.lstTelaBurger.Items.Cast(Of String).ToList())
        Assert.Equal("Temp_BT_newlevels.txt", F.txtTelaBurgerArquivo.Text)
    End Sub

    <Fact>
    Public Sub BurgerTimeEditaLimpaESalva()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 2
        Responde(Sub() F.btnBurgerPadrao.PerformClick())
        ' Piece 2 (the second of the first row of pieces) on row 9, column 0; the right button erases.
        Evento(F.picTelaBurgerIcones, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 10, 0))
        Evento(F.picTelaBurgerGrade, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 230, 0))
        Assert.Equal("02", Mid(F.lstTelaBurger.Items(0), 325, 2))
        Assert.Equal("BTLevels.txt*", F.txtTelaBurgerArquivo.Text)
        Evento(F.picTelaBurgerGrade, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 230, 0))
        Assert.Equal("00", Mid(F.lstTelaBurger.Items(0), 325, 2))
        ' Screen 2 from the standard layout, saved with the levels.
        F.cmbTelaBurgerNome.SelectedIndex = 1
        F.btnBurgerTelaAtalho2.PerformClick()
        Dim Salvo = Arquivo("niveis.txt")
        Assert.Equal("", String.Join("|", Responde(Sub() F.btnBurgerSalvarComo.PerformClick(), Salvo)))
        Dim Texto = File.ReadAllLines(Salvo)
        Assert.Equal(";BTLEVELEDIT", Texto(0))
        Assert.Equal("0 |" & Space(16) & "|", Texto.Where(Function(l) l.StartsWith("0 ")).ElementAt(1))
        Assert.Equal("niveis.txt", F.txtTelaBurgerArquivo.Text)
        F.btnBurgerTelaAtalho2.PerformClick()
        ' Clear this screen: No keeps it, Yes empties it; then the doors are missing on save.
        Responde(Sub() F.btnBurgerLimpar.PerformClick(), "No")
        Assert.Contains("1", F.lstTelaBurger.Items(1))
        Responde(Sub() F.btnBurgerLimpar.PerformClick(), "Yes")
        Assert.Equal(StrDup(360, "0"), F.lstTelaBurger.Items(1))
        ' A cleared screen has no piece: Test refuses (564) and builds no ROM.
        File.Delete(Arquivo("Temp_BT_newlevels.bin"))
        F.txtBurgerLog.Text = ""
        Assert.Equal({"All 8 screens need at least one piece."}, Responde(Sub() F.btnBurgerTestar.PerformClick(), "OK"))
        Assert.Equal("", F.txtBurgerLog.Text)
        Assert.False(File.Exists(Arquivo("Temp_BT_newlevels.bin")))
        Dim Vistos = Responde(Sub() F.btnBurgerSalvar.PerformClick(), "OK")
        Assert.EndsWith("2.", Vistos(0))
        Assert.Equal(Texto, File.ReadAllLines(Salvo))
        ' New: every screen empty, the file name gone.
        Responde(Sub() F.btnBurgerNovo.PerformClick(), "Yes")
        Assert.All(F.lstTelaBurger.Items.Cast(Of String), Sub(t) Assert.Equal(StrDup(360, "0"), t))
        Assert.Equal("", F.txtTelaBurgerArquivo.Text)
    End Sub

    <Fact>
    Public Sub BurgerTimeNaoExtraiDeOutraRom()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 2
        Responde(Sub() F.btnBurgerPadrao.PerformClick())
        Dim Niveis = F.lstTelaBurger.Items.Cast(Of String).ToList()
        File.WriteAllBytes(Arquivo("outra.bin"), {1, 2, 3, 4})
        Responde(Sub() F.btnBurgerExtrair.PerformClick(), Arquivo("outra.bin"))
        Assert.Equal(Color.Bisque, F.txtBurgerLog.BackColor)
        Assert.Contains("this is not", F.txtBurgerLog.Text)
        Assert.Equal(Niveis, F.lstTelaBurger.Items.Cast(Of String).ToList())
        Assert.Equal("BTLevels.txt", F.txtTelaBurgerArquivo.Text)
    End Sub
#End Region

#Region "Bin2Rom"
    <Fact>
    Public Sub Bin2RomConverteEVolta()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 1
        Dim Bin = Arquivo("jogo.bin")
        File.WriteAllBytes(Bin, {0, 1, 2, 3, 4, 5, 6, 7})
        F.cmbBin2RomSoft.SelectedIndex = 0
        Responde(Sub() F.btnBin2RomAbrir.PerformClick(), Bin)
        Assert.Equal(Arquivo("jogo.rom"), F.txtBin2RomSaida.Text)
        Responde(Sub() F.btnBin2RomSalvar.PerformClick())
        Assert.StartsWith("BIN2ROM" & vbCrLf & "───────", F.txtBin2RomLog.Text)
        Assert.Equal(Color.White, F.txtBin2RomLog.BackColor)
        File.Delete(Bin)
        F.cmbBin2RomSoft.SelectedIndex = 1
        Responde(Sub() F.btnBin2RomAbrir.PerformClick(), Arquivo("jogo.rom"))
        Responde(Sub() F.btnBin2RomSalvar.PerformClick())
        Assert.Equal({0, 1, 2, 3, 4, 5, 6, 7}, File.ReadAllBytes(Bin))
        ' A BIN given to the ROM converter is refused.
        Responde(Sub() F.btnBin2RomAbrir.PerformClick(), Bin)
        Responde(Sub() F.btnBin2RomSalvar.PerformClick())
        Assert.Equal(Color.Bisque, F.txtBin2RomLog.BackColor)
        Assert.Contains("Error: ", F.txtBin2RomLog.Text)
    End Sub
#End Region

#Region "jzIntv e depurador"
    <Fact>
    Public Sub JzIntvExecutaALista()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 3
        F.btnJzIntvLimpar.PerformClick()
        Assert.False(F.btnJzIntvTestar.Enabled Or F.btnJzIntvDebug.Enabled)
        Responde(Sub() F.btnJzIntvAbrir.PerformClick(), "Cancel")
        Assert.Equal("", F.lblJzIntvTestar.Text)
        File.WriteAllBytes(Arquivo("roda.bin"), {0, 1, 2, 3})
        Responde(Sub() F.btnJzIntvAbrir.PerformClick(), Arquivo("roda.bin"))
        Assert.Equal(Arquivo("roda.bin"), F.lblJzIntvTestar.Text)
        Assert.True(F.btnJzIntvTestar.Enabled And F.btnJzIntvDebug.Enabled)
        Responde(Sub() F.btnJzIntvTestar.PerformClick())
    End Sub

    ' Cancel kills the emulator while its output is still read. A line that the reader delivers
    ' after that, on its own thread, finds nothing to do, and the program goes on.
    <Fact>
    Public Sub DepuradorFechadoSemQuitVariasVezes()
        Dim F = Principal()
        Const Oculto = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 3
        File.WriteAllBytes(Arquivo("fecha.bin"), {0, 1, 2, 3})
        Responde(Sub() F.btnJzIntvAbrir.PerformClick(), Arquivo("fecha.bin"))
        For Vez = 1 To 5
            Dim Executor As Object = Nothing
            Depura(Sub() F.btnJzIntvDebug.PerformClick(),
                   Sub(D As frmDebug)
                       Espera(Function() D.lstExecutar.Items.Count >= 2)
                       Executor = GetType(frmDebug).GetField("_Executor", Oculto).GetValue(D)
                   End Sub)
            Dim Tardia = Activator.CreateInstance(GetType(Diagnostics.DataReceivedEventArgs), Oculto, Nothing, {"> "}, Nothing)
            Executor.GetType().GetMethod("Processo_OutputDataReceived", Oculto).Invoke(Executor, {Nothing, Tardia})
        Next
        Dim Limite = Now.AddSeconds(1)
        Espera(Function() Now > Limite)
        Dim Caixa = NovoCodigo(Programa)
        Assert.Equal(Programa, Caixa.Text)
    End Sub

    <Fact>
    Public Sub DepuradorEstadoGramHistoricoEBusca()
        Dim F = Principal()
        F.tabGeral.SelectedTab = F.tabAcessorios
        F.tabAcessoriosProgs.SelectedIndex = 3
        File.WriteAllBytes(Arquivo("depura.bin"), {&H80, 1, 0, 2, 0, 0, 0, 3})
        File.WriteAllText(Arquivo("depura.sym"), "5000 inicio" & vbLf & "5003 fim" & vbLf)
        File.WriteAllText(Arquivo("passos.txt"), "s2" & vbLf)
        Responde(Sub() F.btnJzIntvAbrir.PerformClick(), Arquivo("depura.bin"))
        Depura(Sub() F.btnJzIntvDebug.PerformClick(),
            Sub(D As frmDebug)
                ' The close box does not close it.
                D.Close()
                Assert.True(D.Visible)
                Espera(Function() D.lstExecutar.Items.Count >= 3)
                Clica(D, D.btnDebugRunStep, "1")
                ' Right-click on a status line decodes it.
                D.lstExecutar.SelectedIndex = D.lstExecutar.Items.Count - 1
                Evento(D.lstExecutar, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                Assert.Equal("Registers: 8001 8001 0000 0000 0000 0000 02F0 5001" & vbLf & "Flags: Sign, Interrupt enable" & vbLf &
                             "Instruction: " & "DECLE $0002".PadRight(18) & vbLf & "Cycle count: 8", D.tipDebug.GetToolTip(D.lstExecutar))
                ' The values' tooltips show the commands they make.
                D.txtDebugParm1.Text = "5000" : D.txtDebugParm2.Text = "8"
                Evento(D.txtDebugParm2, "OnLeave", EventArgs.Empty)
                Assert.Equal("m5000 8", D.tipDebug.GetToolTip(D.btnDebugStateMemory))
                Assert.Equal("s5000 ", D.tipDebug.GetToolTip(D.btnDebugRunStep))
                Assert.Equal("!5000 8", D.tipDebug.GetToolTip(D.btnDebugHistoryPrint))
                ' Enter, poke, register, watches.
                Clica(D, D.btnDebugStateEnterVal, "5002", "1234")
                Clica(D, D.btnDebugStatePokeVal, "5003", "ABCD")
                Clica(D, D.btnDebugStateWriteReg, "R3", "42")
                Assert.Equal("R3 = $0042", Ultima(D))
                Clica(D, D.btnDebugStateWtchRead, "5001", "5002")
                Clica(D, D.btnDebugStateWtchListRead)
                Assert.Equal("Watching reads at $5001-$5002", Linhas(D.lstDebugStateWtchList))
                Clica(D, D.btnDebugStateMemory, "5000", "4")
                Assert.StartsWith("5000:  8001 0002 1234 ABCD", D.lstDebugStateMemory.Items(0))
                ' GRAM: the text dump (nothing to copy before it), the snapshot opened, the copy.
                D.tabDebugLists.SelectedTab = D.tabDebugListsGram
                Responde(Sub() D.btnDebugSticGramCopy.PerformClick())
                Clica(D, D.btnDebugSticGramText, "1", "1")
                Assert.Equal("G:  card 01 at $3808", D.txtDebugGram.Lines(0))
                Assert.Equal(10, D.txtDebugGram.Lines.Length)
                D.chkDebugSticGramShot.Checked = True
                Clica(D, D.btnDebugSticGramShot)
                Assert.Equal("", D.lstExecutar.Tag)
                ' The emulator wrote it in the folder the window opens it from.
                Dim Gif As String = Path.Combine(Application.StartupPath, Split(Ultima(D), "'")(1))
                Assert.True(File.Exists(Gif))
                File.Delete(Gif)
                Responde(Sub() D.btnDebugSticGramCopy.PerformClick(), "OK")
                Assert.Equal(D.txtDebugGram.Text, Clipboard.GetText())
                ' History, symbols, a script, the output format.
                Clica(D, D.chkDebugHistoryHistLog)
                Clica(D, D.btnDebugHistoryPrint, "")
                Assert.Equal("$5000  DECLE $8001", Ultima(D))
                D.txtDebugMiscLookSymbol.Text = "fim"
                Clica(D, D.btnDebugMiscLookSymbol)
                Assert.Equal("No symbol matches 'fim'", Ultima(D))
                Clica(D, D.btnDebugMiscLoadSymbol, Escolhido:=Arquivo("depura.sym"))
                Clica(D, D.btnDebugMiscLookSymbol)
                Assert.Equal("fim = $5003", Ultima(D))
                Clica(D, D.btnDebugMiscExecScript, Escolhido:=Arquivo("passos.txt"))
                Assert.EndsWith("DECLE $ABCD" & Space(14) & "24", Ultima(D))
                Clica(D, D.rdbDebugMiscOutFormat3)
                Assert.Contains("Output format 2", {Ultima(D), Ultima(D, 1)})
                ' Find (Ctrl+F): from the first line, each match in turn, message 559 past the last one.
                NaJanela(Of frmBusca)(Sub() Evento(D.lstExecutar, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F)),
                    Sub(B)
                        B.txtBusca.Text = "jzintv"
                        B.menBotoesBuscaOk.PerformClick()
                        Assert.Equal(0, D.lstExecutar.SelectedIndex)
                        Assert.Single(Responde(Sub() B.menBotoesBuscaOk.PerformClick(), "OK"))
                        B.menBotoesBuscaOk.PerformClick()
                        Assert.Equal(0, D.lstExecutar.SelectedIndex)
                        B.txtBusca.Text = "output format"
                        Dim Achados As New List(Of Integer)
                        For Vez = 1 To 3
                            B.menBotoesBuscaOk.PerformClick()
                            Achados.Add(D.lstExecutar.SelectedIndex)
                        Next
                        Dim Fim = D.lstExecutar.Items.Count
                        Assert.Equal({Fim - 2, Fim - 1, Fim - 2}, Achados)
                    End Sub, Sub(B) B.menBotoesBuscaCancela.PerformClick())
                Assert.True(D.Enabled)
            End Sub)
        Assert.Equal("", F.btnJzIntvDebug.Tag)
    End Sub
#End Region
End Class
