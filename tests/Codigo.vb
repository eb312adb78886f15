Imports FastColoredTextBoxNS

''' <summary>
''' The code editor, project and settings jobs (C1-C9, C13-C16, P1-P4, G1-G6), run through the
''' program's own buttons and handlers on files made here.
''' </summary>
Public Class Codigo

    ' A fresh project: no code tab, no sprites, title "IntelliTool".
    Private Shared Sub Recomeca()
        Dim F = Principal()
        Dim Respostas As New List(Of Object)
        If F.Text.EndsWith("*") Then
            Respostas.Add("No")
        ElseIf F.Text <> "IntelliTool" Or F.tabCodigo.TabCount > 0 Then
            Respostas.Add("Yes")
        End If
        Responde(Sub() modPrincipal.LimpaTudo(0), Respostas.ToArray())
        Assert.Equal(0, F.tabCodigo.TabCount)
    End Sub

    Private Shared Function Editor() As FastColoredTextBox
        Dim Caixa As Object = Nothing
        modPrincipal.EncontraCaixaTxtAtual(Caixa)
        Return Caixa
    End Function

    Private Shared Function NovoArquivo(Nome As String, ParamArray Linhas() As String) As String
        Dim Caminho As String = Arquivo(Nome)
        File.WriteAllText(Caminho, Join(Linhas, vbCrLf))
        Return Caminho
    End Function

    ' Opens a file through the Open button and its dialog, as Mono gives it ("/" separators).
    Private Shared Sub Abre(Caminho As String)
        Responde(Sub() Principal().btnCodigoAbrir.PerformClick(), Caminho)
    End Sub

    ' Raises a control's own MouseDown, as a click there does.
    Private Shared Sub Clica(Controle As Control, X As Integer, Y As Integer, Optional Botao As MouseButtons = MouseButtons.Left)
        Invoca(Controle, "OnMouseDown", New MouseEventArgs(Botao, 1, X, Y, 0))
    End Sub

    Private Shared Sub Invoca(Alvo As Object, Metodo As String, ParamArray Args() As Object)
        Dim Tipo As Type = Alvo.GetType()
        Do While Tipo.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly) Is Nothing
            Tipo = Tipo.BaseType
        Loop
        Tipo.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly).Invoke(Alvo, Args)
    End Sub

    ' Timers (SelectionChangedDelayed) need the message loop.
    Private Shared Sub Espera(Ms As Integer)
        Dim Fim As Date = Date.Now.AddMilliseconds(Ms)
        Do While Date.Now < Fim
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Texto(Ed As FastColoredTextBox) As String
        Return Join(Ed.Lines.ToArray(), "|")
    End Function

    ' C1/C3: a new tab "New.bas"; its first save asks for a name, and Cancel writes nothing.
    <Fact>
    Public Sub NovoCodigoESalvaComNome()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        Assert.Equal("New.bas", F.tabCodigo.SelectedTab.Text)
        Assert.True(F.btnCodigoSalvar.Enabled)
        Editor().InsertText("CLS" & vbCr & "WAIT")
        Assert.Equal("New.bas*", F.tabCodigo.SelectedTab.Text)
        Dim Caminho As String = Arquivo("novo.bas")
        Responde(Sub() F.btnCodigoSalvar.PerformClick(), "Cancel")
        Assert.False(File.Exists(Caminho))
        Responde(Sub() F.btnCodigoSalvar.PerformClick(), Caminho)
        Assert.Equal("CLS" & vbCrLf & "WAIT", File.ReadAllText(Caminho))
        Assert.Equal("novo.bas", F.tabCodigo.SelectedTab.Text)
    End Sub

    ' C2/C3 (issue 8): a file chosen in the dialog opens in a tab titled with its name; saved, it
    ' heads File > Code's recent list and reopens from there. Gone, its entry leaves the list.
    <Fact>
    Public Sub AbreSalvaEReabreDosRecentes()
        Recomeca()
        Dim F = Principal()
        Dim Caminho = NovoArquivo("abre.bas", "CLS")
        Responde(Sub() F.btnCodigoAbrir.PerformClick(), "Cancel")
        Assert.Equal(0, F.tabCodigo.TabCount)
        Abre(Caminho)
        Assert.Equal("abre.bas", F.tabCodigo.SelectedTab.Text)
        Editor().GoEnd()
        Editor().InsertText(vbCr & "WAIT")
        F.btnCodigoSalvar.PerformClick()
        Assert.Equal("CLS" & vbCrLf & "WAIT", File.ReadAllText(Caminho))
        Assert.Equal("abre.bas", F.tabCodigo.SelectedTab.Text)
        Dim Recente = F.menArqCodigo.DropDownItems(6)
        Assert.Equal("&1: abre.bas", Recente.Text)
        F.menArqFechar.PerformClick()
        Assert.Equal(0, F.tabCodigo.TabCount)
        Recente.PerformClick()
        Assert.Equal("abre.bas", F.tabCodigo.SelectedTab.Text)
        Assert.Equal("CLS|WAIT", Texto(Editor()))
        File.Delete(Caminho)
        Dim Vistos = Responde(Sub() F.menArqCodigo.DropDownItems(6).PerformClick(), "OK")
        Assert.EndsWith(Caminho.Replace("/", "\"), Vistos(0))
        Assert.DoesNotContain(F.menArqCodigo.DropDownItems.Cast(Of ToolStripItem), Function(i) i.Text.EndsWith(": abre.bas"))
    End Sub

    ' The mouse over the close button of a tab, then a left click there.
    Private Shared Sub CliqueNoX(Abas As TabControl, Aba As Integer)
        Dim R As Rectangle = Abas.GetTabRect(Aba)
        Dim Ponto As New Point(R.Right - 4, R.Top + R.Height \ 2)
        Cursor.Position = Abas.PointToScreen(Ponto)
        Invoca(Abas, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, Ponto.X, Ponto.Y, 0))
        Invoca(Abas, "WndProc", Message.Create(Abas.Handle, &H201, IntPtr.Zero, IntPtr.Zero))
    End Sub

    ' C4: File > Close asks about a changed tab (Cancel keeps it) and closes the last tab with
    ' the focus in its editor; the "x" of a tab other than the first closes that tab, and "Yes"
    ' saves that tab's own file.
    <Fact>
    Public Sub FechaAbas()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("um.bas", "CLS"))
        Dim Dois = NovoArquivo("dois.bas", "WAIT")
        Abre(Dois)
        Editor().InsertText("' x" & vbCr)
        Editor().Focus()
        Responde(Sub() F.menArqFechar.PerformClick(), "Cancel")
        Assert.Equal(2, F.tabCodigo.TabCount)
        Responde(Sub() F.menArqFechar.PerformClick(), "No")
        Assert.Equal(1, F.tabCodigo.TabCount)
        Assert.Equal("WAIT", File.ReadAllText(Dois))
        Abre(Dois)
        Editor().InsertText("' y" & vbCr)
        F.tabCodigo.SelectedIndex = 0
        Application.DoEvents()
        Responde(Sub() CliqueNoX(F.tabCodigo, 1), "Yes")
        Assert.Equal(1, F.tabCodigo.TabCount)
        Assert.Equal("um.bas", F.tabCodigo.TabPages(0).Text)
        Assert.Equal("' y" & vbCrLf & "WAIT", File.ReadAllText(Dois))
        ' A second click there, with no mouse move, finds no tab to close.
        Invoca(F.tabCodigo, "WndProc", Message.Create(F.tabCodigo.Handle, &H201, IntPtr.Zero, IntPtr.Zero))
        Assert.Equal(1, F.tabCodigo.TabCount)
    End Sub

    ' C5: Asm marks the tab as assembly (no SPRITE insert), Bas as BASIC again.
    <Fact>
    Public Sub MarcaBasicOuAssembly()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        F.btnCodigoAsm.PerformClick()
        Assert.StartsWith("1", Editor().Tag)
        Assert.False(F.btnCodigoSpriteInserir.Enabled)
        F.btnCodigoBas.PerformClick()
        Assert.StartsWith("0", Editor().Tag)
        Assert.True(F.btnCodigoSpriteInserir.Enabled)
    End Sub

    ' C6: comment and uncomment a block of lines, undo, redo, auto-indent.
    <Fact>
    Public Sub ComentaDesfazRefazIndenta()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        Dim Ed = Editor()
        Ed.InsertText("main:" & vbCr & "  CLS" & vbCr & "WAIT")
        Ed.Selection.Start = New Place(0, 1)
        Ed.Selection.End = New Place(2, 2)
        F.btnCodigoComentar.PerformClick()
        Assert.Equal("main:|'   CLS|' WAIT", Texto(Ed))
        Ed.Selection.Start = New Place(0, 1)
        Ed.Selection.End = New Place(0, 2)
        F.btnCodigoComentar.PerformClick()
        Assert.Equal("main:|  CLS|WAIT", Texto(Ed))
        F.btnCodigoUndo.PerformClick()
        Assert.Equal("main:|'   CLS|' WAIT", Texto(Ed))
        F.btnCodigoRedo.PerformClick()
        Assert.Equal("main:|  CLS|WAIT", Texto(Ed))
        Ed.Selection.Start = New Place(0, 2)
        F.btnCodigoIndentar.PerformClick()
        Assert.Equal("main:|  CLS|  WAIT", Texto(Ed))
    End Sub

    ' C7 (issues 3, 6): go to a line (past the end: the last one); right-click a selected keyword
    ' for its help, or a label to jump to it.
    <Fact>
    Public Sub IrParaLinhaAjudaESalto()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("nav.bas", "GOSUB desenha", "PRINT ""A""", "WAIT", "desenha: PROCEDURE", "END"))
        Dim Ed = Editor()
        F.txtCodigoBreakLinha.Text = "9"
        Invoca(F, "txtCodigoBreakLinha_KeyDown", Nothing, New KeyEventArgs(Keys.Enter))
        Assert.Equal("5", F.txtCodigoBreakLinha.Text)
        Assert.Equal(4, Ed.Selection.Start.iLine)
        Ed.Selection.Start = New Place(0, 1)
        Ed.Selection.End = New Place(5, 1)
        Clica(Ed, 0, 0, MouseButtons.Right)
        Assert.StartsWith("PRINT [AT", F.tipPrincipal.GetToolTip(Ed))
        Ed.Selection.Start = New Place(6, 0)
        Ed.Selection.End = New Place(13, 0)
        Clica(Ed, 0, 0, MouseButtons.Right)
        Assert.Equal(3, Ed.Selection.Start.iLine)
    End Sub

    Private Shared Function Marcas(Ed As FastColoredTextBox) As Integer()
        Return Enumerable.Range(0, Ed.Bookmarks.Count).Select(Function(i) Ed.Bookmarks.GetBookmark(i).LineIndex).ToArray()
    End Function

    ' C8: a bookmark on the caret line, listed in the drop-down, which moves the caret there;
    ' Remove All disables it; Add All marks each PROCEDURE when automatic bookmarks are on.
    <Fact>
    Public Sub MarcadoresESuaLista()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("marcas.bas", "CLS", "desenha: PROCEDURE", "END", "fim: PROCEDURE"))
        Dim Ed = Editor()
        Ed.Selection.Start = New Place(0, 2)
        F.btnCodigoBreakInclui.PerformClick()
        Assert.True(F.btnCodigoBreak.Enabled)
        F.btnCodigoBreak.ShowDropDown()
        F.btnCodigoBreak.HideDropDown()
        Assert.Equal("[0003] END", F.btnCodigoBreak.DropDownItems(0).Text)
        Ed.Selection.Start = New Place(0, 0)
        F.btnCodigoBreak.DropDownItems(0).PerformClick()
        Assert.Equal(2, Ed.Selection.Start.iLine)
        F.btnCodigoBreakExcluiTudo.PerformClick()
        Assert.Empty(Marcas(Ed))
        Assert.False(F.btnCodigoBreak.Enabled)
        Dim Opcoes As String = F.lstParms.Items(1)
        F.lstParms.Items(1) = "Geral;1;1;1;0;0;0;1;0;1"
        Try
            F.btnCodigoBreakIncluiTudo.PerformClick()
            ' Automatic bookmarks on leave the light scheme's highlight visible.
            modPrincipal.AtualizaOpcoes("")
            Assert.Equal(Color.DeepSkyBlue, Ed.CurrentLineColor)
        Finally
            F.lstParms.Items(1) = Opcoes
        End Try
        Assert.Equal({1, 3}, Marcas(Ed))
    End Sub

    ' C9: the per-file options go into the tab's Tag and come back when the tab is selected again.
    <Fact>
    Public Sub OpcoesDoArquivoNaAba()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        F.btnCodigoParmBasicJlp.PerformClick()
        F.btnCodigoParmJzParms.PerformClick()
        F.btnCodigoParmJz.HideDropDown()
        Assert.True(F.btnCodigoParmJzParmsTxt.Enabled)
        F.btnCodigoParmJzParmsTxt.Text = "-x1"
        Invoca(F, "btnCodigoParmJzParmsTxt_LostFocus", Nothing, EventArgs.Empty)
        Dim Campos = Split(F.tabCodigo.SelectedTab.Tag, ";")
        Assert.Equal("1", Campos(0))
        Assert.Equal("-x1", Campos(8))
        F.btnCodigoNovo.PerformClick()
        Assert.False(F.btnCodigoParmBasicJlp.Checked)
        Assert.False(F.btnCodigoParmJzParmsTxt.Enabled)
        F.tabCodigo.SelectedIndex = 0
        Espera(100)
        Assert.True(F.btnCodigoParmBasicJlp.Checked)
        Assert.Equal("-x1", F.btnCodigoParmJzParmsTxt.Text)
    End Sub

    ' C13: the log button shows and hides the log panel; selecting a ";[n]" line of the listing
    ' (with "follow" on) moves the editor to line n.
    <Fact>
    Public Sub PainelDeLogsESeguirLst()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("lst.bas", "CLS", "WAIT", "GOTO 1"))
        Dim Fechado As Boolean = F.splCodigo.Panel2Collapsed
        F.btnCodigoLog.PerformClick()
        Assert.Equal(Not Fechado, F.splCodigo.Panel2Collapsed)
        F.btnCodigoLog.PerformClick()
        Assert.Equal(Fechado, F.splCodigo.Panel2Collapsed)
        F.btnLSTdestacar.Checked = True
        Try
            F.txtCodigoLogLST.Text = "0x5000 ROMW 16" & vbCrLf & ";[3] GOTO 1" & vbCrLf & "0x5002 B label"
            F.txtCodigoLogLST.Selection.Start = New Place(0, 1)
            F.txtCodigoLogLST.Selection.End = New Place(4, 1)
            Espera(300)
            Assert.Equal(2, Editor().Selection.Start.iLine)
        Finally
            F.btnLSTdestacar.Checked = False
        End Try
    End Sub

    ' C14: the title-screen code, 8 lines at the caret.
    <Fact>
    Public Sub InsereAbertura()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        F.btnCodigoSplash.PerformClick()
        Dim Linhas = Editor().Lines
        Assert.Equal(9, Linhas.Count)
        Assert.Equal("MODE 0,11,11,11,11: WAIT", Linhas(0))
        Assert.Equal("PRINT AT(61)  COLOR 7,""Mattel Electronics""", Linhas(4))
        Assert.Equal("PRINT AT(201) COLOR 7,""Copr @ " & Date.Now.Year & " Mattel""", Linhas(7))
    End Sub

    Private Shared ReadOnly Nave() As String = {"    DEFINE 5,1,nave", "    WAIT", "nave:", "    BITMAP ""#.......""",
        "    BITMAP "".#......""", "    BITMAP ""..#.....""", "    BITMAP ""...#....""", "    BITMAP ""....#...""",
        "    BITMAP "".....#..""", "    BITMAP ""......#.""", "    BITMAP "".......#"""}

    ' C15: the sprites captured from the code go back as a DEFINE line (its start number kept)
    ' and a BITMAP block; with nothing checked the editor is left alone.
    <Fact>
    Public Sub InsereDefinicoesDeSprites()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("define.bas", Nave))
        F.btnSpriteCapturar.PerformClick()
        Dim Lista = F.btnCodigoSpriteLista
        ' The drop-down is shown again once the messages of an opening or a click are handled, as
        ' they are between a user's clicks.
        Lista.ShowDropDown()
        Lista.DropDownItems(2).PerformClick()
        Application.DoEvents()
        Lista.DropDownItems(0).PerformClick()
        Lista.HideDropDown()
        Assert.Equal(Join(Nave, "|"), Texto(Editor()))
        Lista.ShowDropDown()
        Application.DoEvents()
        Lista.DropDownItems(0).PerformClick()
        Lista.HideDropDown()
        Dim Linhas = Editor().Lines
        Assert.Equal("DEFINE 5,1, nave: WAIT", Linhas(0))
        Assert.Equal(1, Linhas.Where(Function(l) l.Trim() = "nave:").Count())
        Assert.Contains("BITMAP ""...#....""", Linhas)
        Assert.Equal(8, Linhas.Where(Function(l) l.StartsWith("BITMAP")).Count())

        ' Two sprites, each with its DEFINE line: each keeps its own start, and the code between
        ' the two lines stays.
        Abre(NovoArquivo("dois.bas", "DEFINE 5,1, nave: WAIT", "x = 1", "DEFINE 9,1, tiro: WAIT", "nave:", Nave(3), "", "tiro:", Nave(4), ""))
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Yes")
        Lista.ShowDropDown()
        Application.DoEvents()
        Lista.DropDownItems(0).PerformClick()
        Lista.HideDropDown()
        Linhas = Editor().Lines
        Assert.Equal({"DEFINE 5,1, nave: WAIT", "DEFINE 9,1, tiro: WAIT", "x = 1"}, Linhas.Take(3))
    End Sub

    ' C15 with a real click on a tab's item: the drop-down shows again with that tab left out, and
    ' Insert writes only the checked tabs.
    <Fact>
    Public Sub InsereSoAsAbasMarcadas()
        Recomeca()
        Dim F = Principal()
        Abre(NovoArquivo("abas.bas", "a:", Nave(3), "", "b:", Nave(4), "", "c:", Nave(5), ""))
        F.btnSpriteCapturar.PerformClick()
        Dim Lista = F.btnCodigoSpriteLista
        Lista.ShowDropDown()
        Dim Item = Lista.DropDownItems(5)
        Dim Ponto As New MouseEventArgs(MouseButtons.Left, 1, Item.Bounds.X + 5, Item.Bounds.Y + 5, 0)
        For Each Evento In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            Invoca(Lista.DropDown, Evento, Ponto)
        Next
        Espera(300)
        Assert.True(Lista.DropDown.Visible)
        Assert.Equal({True, False, True}, Lista.DropDownItems.Cast(Of ToolStripItem).Skip(4).Select(Function(i) CType(i, ToolStripMenuItem).Checked))
        Lista.DropDownItems(0).PerformClick()
        Lista.HideDropDown()
        Dim Linhas = Editor().Lines
        Assert.Equal({"DEFINE 0,1, a: WAIT", "DEFINE 1,1, c: WAIT"}, Linhas.Where(Function(l) l.StartsWith("DEFINE")))
        ' The checked tabs' blocks take the place of their code; b's is left as it was.
        Assert.Equal(16, Linhas.Where(Function(l) l.StartsWith("BITMAP")).Count())
    End Sub

    ' C16: the SPRITE statement from the icon, colour and options picked in frmSpriteEscolha; no
    ' sprite in the code gives msg544.
    <Fact>
    Public Sub InsereSpriteEscolhido()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        Dim Vistos = Responde(Sub() F.btnCodigoSpriteInserir.PerformClick(), "OK")
        Assert.Equal({"No sprite was found in the code."}, Vistos)
        Editor().InsertText(Join(Nave, vbCr) & vbCr)
        Responde(Sub() F.btnCodigoSpriteInserir.PerformClick(), New Action(Of Form)(
                 Sub(D)
                     Dim Escolha = CType(D, frmSpriteEscolha)
                     Clica(Escolha.picSpriteEscolhaIcones, 10, 10)
                     Clica(Escolha.picSpriteEscolhaCor, 50, 30)
                     Escolha.btnMenuSpriteEscolhaOk.PerformClick()
                 End Sub))
        Assert.True(F.Enabled)
        Assert.Equal("SPRITE 0, 8 +HIT +VISIBLE, 8 +ZOOMY2, SPR00 + SPR_ORANGE", Editor().Lines(11))
    End Sub

    ' P1-P3 (issue 8): a saved project holds its code tabs with their bookmarks and options;
    ' closed, it reopens from the recent projects as it was. No tab: msg562; not a project: msg546;
    ' a recent project gone: msg547 and its entry removed.
    <Fact>
    Public Sub ProjetoSalvaFechaEReabre()
        Recomeca()
        Dim F = Principal()
        Assert.Equal({"Open or create a code tab before saving the project."}, Responde(Sub() modPrincipal.SalvaProjeto(0), "OK"))
        Dim Codigo = NovoArquivo("proj.bas", "CLS", "WAIT")
        Abre(Codigo)
        Editor().Bookmarks.Add(1)
        F.btnCodigoParmBasicCc3.PerformClick()
        F.btnCodigoParmBasic.HideDropDown()
        Dim Projeto = Arquivo("jogo.itt")
        Responde(Sub() F.btnMenuSalvarComo.PerformClick(), Projeto)
        Assert.Equal("IntelliTool - jogo.itt", F.Text)
        Dim Linhas = File.ReadAllLines(Projeto)
        Assert.Equal("IntelliTool Project", Linhas(0))
        Assert.Equal("00|0" & Codigo.Replace("/", "\"), Linhas(1))
        Assert.Equal("01|2", Linhas(2))
        Assert.StartsWith("02|0;1;", Linhas(3))
        Dim Recente = F.menArqProjeto.DropDownItems(6)
        Assert.Equal("&1: jogo.itt", Recente.Text)
        Responde(Sub() F.menArqProjetoFechar.PerformClick(), "Yes")
        Assert.Equal("IntelliTool", F.Text)
        Assert.Equal(0, F.tabCodigo.TabCount)
        ' Two screens, the second one's name inside the first one's: both are listed.
        File.AppendAllLines(Projeto, {"04|" & StrDup(240, "0000") & ";20;12;Fundo2", "04|" & StrDup(240, "0000") & ";20;12;Fundo", "05|" & StrDup(240, "0"), "05|" & StrDup(240, "0")})
        Recente.PerformClick()
        Assert.Equal({"Fundo2", "Fundo"}, F.cmbTelaNome.Items.Cast(Of String))
        Assert.Equal("IntelliTool - jogo.itt", F.Text)
        Assert.Equal("proj.bas", F.tabCodigo.SelectedTab.Text)
        Assert.Equal({1}, Marcas(Editor()))
        Assert.True(F.btnCodigoParmBasicCc3.Checked)
        Assert.Equal("This file is not an IntelliTool project.", Responde(Sub() F.btnMenuAbrir.PerformClick(), Codigo, "Yes", "OK").Last())
        File.Delete(Projeto)
        Assert.EndsWith(Projeto.Replace("/", "\"), Responde(Sub() Recente.PerformClick(), "OK")(0))
        Assert.DoesNotContain(F.menArqProjeto.DropDownItems.Cast(Of ToolStripItem), Function(i) i.Text.EndsWith(": jogo.itt"))
    End Sub

    ' P4: closing the window asks first; No (or Cancel for a changed project) keeps it open.
    <Fact>
    Public Sub SairPerguntaAntes()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        Responde(Sub() F.Close(), "No")
        Assert.True(F.Visible)
        Editor().InsertText("CLS")
        Responde(Sub() F.menArqSair.PerformClick(), "Cancel")
        Assert.True(F.Visible)
    End Sub

    ' Sets the options in frmConfig and saves them.
    Private Shared Sub Configura(Escolhas As Action(Of frmConfig), Optional Salva As Boolean = True)
        Responde(Sub() Principal().btnMenuConfig.PerformClick(), New Action(Of Form)(
                 Sub(D)
                     Dim Config = CType(D, frmConfig)
                     Escolhas(Config)
                     If Salva Then Config.btnMenuConfigSalvar.PerformClick() Else Config.btnMenuConfigSair.PerformClick()
                 End Sub))
        Assert.True(Principal().Enabled)
    End Sub

    ' G1-G4 (issue 6): French, the dark scheme and word wrap saved in frmConfig go to
    ' IntelliTool.001; menus and messages turn French and the open editors follow. Sair discards;
    ' a custom palette needs a path. Set back, the settings are as they were.
    <Fact>
    Public Sub ConfiguracaoIdiomaCoresEOpcoes()
        Recomeca()
        Dim F = Principal()
        F.btnCodigoNovo.PerformClick()
        Dim Antes = F.lstParms.Items.Cast(Of String).ToArray()
        Try
            Configura(Sub(C)
                          C.rdbIdioma3.Checked = True
                          C.rdbCor2.Checked = True
                          C.chkOpcoes3.Checked = True
                      End Sub)
            Assert.Equal("Idioma;3", F.lstParms.Items(0))
            Assert.Equal(F.lstParms.Items.Cast(Of String), File.ReadAllLines(Arquivo("IntelliTool.001")))
            Assert.Equal("Fichier", F.menArquivo.Text)
            Assert.True(Editor().WordWrap)
            Assert.Equal(Color.FromArgb(30, 30, 30), Editor().BackColor)
            Assert.Equal({"Fermer le projet en cours ?"}, Responde(Sub() modPrincipal.LimpaTudo(0), "No"))
            Dim SalvaSemCaminho As Boolean = True
            Configura(Sub(C)
                          C.rdbIdioma0.Checked = True
                          C.rdbJzIntvPaleta3.Checked = True
                          SalvaSemCaminho = C.btnMenuConfigSalvar.Enabled
                      End Sub, False)
            Assert.False(SalvaSemCaminho)
            Assert.Equal("Idioma;3", F.lstParms.Items(0))
        Finally
            Configura(Sub(C)
                          C.rdbIdioma0.Checked = True
                          C.rdbCor1.Checked = True
                          C.chkOpcoes3.Checked = False
                      End Sub)
        End Try
        Assert.Equal(Antes, F.lstParms.Items.Cast(Of String))
        Assert.Equal("File", F.menArquivo.Text)
    End Sub

    ' Issue 3: with "Autocomplete" on, typing in a code tab pops up the keywords that fit.
    <Fact>
    Public Sub AutocompletaAoDigitar()
        Recomeca()
        Dim F = Principal()
        Assert.Equal("1", Split(F.lstParms.Items(1), ";")(3))
        F.btnCodigoNovo.PerformClick()
        Dim Ed = Editor()
        Ed.Controls.OfType(Of RichTextBox).First().SelectedText = "PRI"
        Dim Lista = Ed.Controls.OfType(Of ListBox).First()
        Assert.True(Lista.Visible)
        Assert.Contains("PRINT AT()", Lista.Items.Cast(Of Object).Select(Function(i) i.ToString()))
    End Sub

    ' G5: a help document starts through the document opener; with none, msg547 names the file.
    <Fact>
    Public Sub DocumentosDeAjuda()
        Dim F = Principal()
        Responde(Sub() F.btnMenuAjudaConstants.PerformClick())
        Dim Caminhos As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", "/nenhum")
        Try
            Dim Vistos = Responde(Sub() F.btnMenuAjudaBasicEN.PerformClick(), "OK")
            Assert.EndsWith("\prg\docs_IntyBASIC-EN.txt", Vistos(0))
        Finally
            Environment.SetEnvironmentVariable("PATH", Caminhos)
        End Try
    End Sub

    ' G6: About, in the chosen language; the close box or Ok closes it and the window is usable again.
    <Fact>
    Public Sub Sobre()
        Dim F = Principal()
        Dim Recusado As Boolean
        Responde(Sub() F.btnMenuSobre.PerformClick(), New Action(Of Form)(
                 Sub(D)
                     AddHandler D.FormClosing, Sub(s, e) Recusado = e.Cancel
                     D.Close()
                     If Recusado Then CType(D, frmSobre).btnSobre.PerformClick()
                 End Sub))
        Assert.False(Recusado)
        Assert.True(F.Enabled)
        Dim Titulo As String = Nothing
        Responde(Sub() F.btnMenuSobre.PerformClick(), New Action(Of Form)(
                 Sub(D)
                     Titulo = D.Text
                     CType(D, frmSobre).btnSobre.PerformClick()
                 End Sub))
        Assert.Equal("IntelliTool - About", Titulo)
        Assert.True(F.Enabled)
    End Sub
End Class
