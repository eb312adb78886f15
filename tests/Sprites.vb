Imports System.Reflection

''' <summary>
''' The sprite editor, the sprite libraries and the screen maps, run through the main window's own
''' buttons and mouse handlers on sprites captured from a code tab.
''' </summary>
Public Class Sprites
    Implements IDisposable
    Private Shared ReadOnly Protegido As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ' A new project (LimpaTudo), answering whether to save the old one.
    Private Shared Sub Limpa(F As frmPrincipal)
        If F.Text.EndsWith("*") Then
            Responde(Sub() modPrincipal.LimpaTudo(0), "No")
        ElseIf F.Text <> "IntelliTool" Or F.tabCodigo.TabCount > 0 Then
            Responde(Sub() modPrincipal.LimpaTudo(0), "Yes")
        End If
    End Sub

    ' Each test leaves a new project behind for the other tests of the shared window.
    Public Sub Dispose() Implements IDisposable.Dispose
        Limpa(Principal())
    End Sub

    ' A BITMAP line of the code: "1" is a set pixel.
    Private Shared Function Linha(Bits As String) As String
        Return "    BITMAP """ & Bits.Replace("1", "X").Replace("0", ".") & """"
    End Function

    ' A fresh project whose one code tab holds Codigo, with its sprites captured, on the Sprites page.
    Private Shared Function Projeto(ParamArray Codigo() As String) As frmPrincipal
        Dim F = Principal()
        Limpa(F)
        F.tabGeral.SelectedIndex = 1
        F.tabSpriteTela.SelectedIndex = 0
        Dim Arq = Arquivo("sprites.bas")
        File.WriteAllLines(Arq, Codigo)
        Responde(Sub() modPrincipal.CriaTab("sprites.bas", Arq.Replace("/", "\")))
        Responde(Sub() F.btnSpriteCapturar.PerformClick())
        Return F
    End Function

    Private Shared Sub Mouse(C As Control, Botao As MouseButtons, X As Integer, Y As Integer, Optional Evento As String = "OnMouseDown")
        GetType(Control).GetMethod(Evento, Protegido).Invoke(C, {New MouseEventArgs(Botao, If(Evento = "OnMouseDown", 1, 2), X, Y, 0)})
    End Sub

    Private Shared Function Icones() As PictureBox
        Dim Pic As Object = Nothing
        modPrincipal.EncontraPicIconeAtual(Pic)
        Return Pic
    End Function

    ' A click on icon N of the current sprite tab (8 a row, 54 px each).
    Private Shared Sub Clica(N As Integer, Optional Botao As MouseButtons = MouseButtons.Left)
        Mouse(Icones(), Botao, (N Mod 8) * 54 + 10, (N \ 8) * 54 + 10)
    End Sub

    ' A double-click opens the clicked sprite (its first click selects it).
    Private Shared Sub Abre(N As Integer)
        Clica(N)
        Responde(Sub() Mouse(Icones(), MouseButtons.Left, 10, 10, "OnDoubleClick"))
    End Sub

    Private Shared Function Pixels(F As frmPrincipal, N As Integer) As String
        Return Strings.Left(F.lstSpriteCaptura.Items(N), 128)
    End Function

    Private Shared Function Tamanho(H As Integer, V As Integer) As Action(Of Form)
        Return Sub(d)
                   With CType(d, frmTelaTamanho)
                       .nudTelaTamTileH.Value = H
                       .nudTelaTamTileV.Value = V
                       .btnTelaTamanhoOk.PerformClick()
                   End With
               End Sub
    End Function

    ' A screen of H x V tiles, with sprite 1 (card 03 after a capture) selected for painting in
    ' colours 7 on 1.
    Private Shared Sub NovaTela(F As frmPrincipal, Optional H As Integer = 20, Optional V As Integer = 12)
        F.tabSpriteTela.SelectedIndex = 2
        Responde(Sub() F.btnTelaNomeIncluir.PerformClick(), Tamanho(H, V))
        Mouse(F.picSpriteCor, MouseButtons.Left, 7 * 20 + 5, 5)
        Mouse(F.picSpriteCor, MouseButtons.Right, 1 * 20 + 5, 5)
        Clica(1)
    End Sub

    Private Shared Sub Pinta(F As frmPrincipal, X As Integer, Y As Integer, Optional Botao As MouseButtons = MouseButtons.Left)
        Responde(Sub() Mouse(F.picTela, Botao, X * 24 + 5, Y * 24 + 5))
    End Sub

    ' The 4 characters of tile (X, Y) of screen N: foreground, background, card.
    Private Shared Function Celula(F As frmPrincipal, X As Integer, Y As Integer, Optional N As Integer = 0) As String
        Dim Campos = Split(F.lstTela.Items(N), ";")
        Return Mid(Campos(0), (Y * Val(Campos(1)) + X) * 4 + 1, 4)
    End Function

    Private Shared Function Texto(Caixa As Object) As String
        Return CStr(Caixa.Text).Replace(vbCr, "")
    End Function

    '---------------------------------------------------------------------------------------------
    ' Sprites
    '---------------------------------------------------------------------------------------------

    <Fact>
    Public Sub CapturaCriaAbas()
        Dim F = Projeto("nave:", Linha("11000000"), "", Linha("00000011"), "", "tiro:", "    DATA $0180,$0000,$0000,$0000", "")
        Assert.Equal({"nave", "tiro"}, F.tabSpriteIcones.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.Equal("11000000", Strings.Left(Pixels(F, 0), 8))
        Assert.Equal("1000000000000001", Strings.Left(Pixels(F, 2), 16))
        Assert.EndsWith(";tiro", F.lstSpriteCaptura.Items(2))
        Assert.True(F.btnCodigoSpriteLista.Enabled)

        ' Existing sprites: Cancel keeps them, No appends, Yes replaces.
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Cancel")
        Assert.Equal(3, F.lstSpriteCaptura.Items.Count)
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "No")
        Assert.Equal(6, F.lstSpriteCaptura.Items.Count)
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Yes")
        Assert.Equal(3, F.lstSpriteCaptura.Items.Count)

        ' No sprite in the code (544) leaves the list; a 17th sprite in a tab is refused (540).
        Dim Ed As Object = Nothing
        modPrincipal.EncontraCaixaTxtAtual(Ed)
        Ed.Text = "PRINT ""oi"""
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Yes", "OK")
        Assert.Equal(3, F.lstSpriteCaptura.Items.Count)
        Ed.Text = "muitos:" & vbCrLf & String.Join(vbCrLf, Enumerable.Repeat(Linha("1") & vbCrLf, 17))
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Yes", "OK")
        Assert.Equal(16, F.lstSpriteCaptura.Items.Count)
        ' With no blank line, a sprite ends at 16 rows and the next rows start another.
        Ed.Text = "longo:" & vbCrLf & String.Join(vbCrLf, Enumerable.Repeat(Linha("10000000"), 24))
        Responde(Sub() F.btnSpriteCapturar.PerformClick(), "Yes")
        Dim Linhas = String.Concat(Enumerable.Repeat("10000000", 8))
        Assert.Equal({Linhas & Linhas, Linhas & StrDup(64, "0")}, {Pixels(F, 0), Pixels(F, 1)})
    End Sub

    <Fact>
    Public Sub AbasIncluiRenomeiaExclui()
        Dim F = Projeto("nave:", Linha("1"), "")
        Responde(Sub() F.btnSpriteAbaIncluir.PerformClick())
        Assert.Equal("New0", F.tabSpriteIcones.TabPages(1).Text)

        ' Double-click on the tab strip renames the tab and its sprites; the rest is locked meanwhile.
        F.tabSpriteIcones.SelectedIndex = 0
        Mouse(F.tabSpriteIcones, MouseButtons.Left, 5, 5, "OnMouseDoubleClick")
        Assert.False(F.tabSpriteIcones.Enabled)
        Assert.False(F.btnSpriteAbaIncluir.Enabled)
        ' It keeps the Sprites page, not its sub-page: the tab strip stays in view.
        F.tabGeral.SelectedIndex = 0
        F.tabSpriteTela.SelectedIndex = 1
        Assert.Equal({1, 1}, {F.tabGeral.SelectedIndex, F.tabSpriteTela.SelectedIndex})
        Assert.False(F.btnSpriteAbaExcluir.Enabled)
        F.tabSpriteTela.SelectedIndex = 0
        F.txtSpriteAbaNome.Text = "new0"
        Responde(Sub() F.btnSpriteAbaNomeOk.PerformClick(), "OK")
        F.txtSpriteAbaNome.Text = "heroi"
        Responde(Sub() F.btnSpriteAbaNomeOk.PerformClick())
        Assert.Equal("heroi", F.tabSpriteIcones.TabPages(0).Text)
        Assert.EndsWith(";heroi", F.lstSpriteCaptura.Items(0))
        Assert.True(F.tabSpriteIcones.Enabled)

        F.tabSpriteIcones.SelectedIndex = 1
        Responde(Sub() F.btnSpriteAbaExcluir.PerformClick(), "Yes")
        Assert.Equal(1, F.tabSpriteIcones.TabCount)

        ' Removing every tab removes the screens too, names and bit marks included.
        NovaTela(F)
        Responde(Sub() F.btnSpriteAbaExcluirTudo.PerformClick(), "Yes")
        Assert.Equal(0, F.tabSpriteIcones.TabCount)
        Assert.Equal(0, F.lstSpriteCaptura.Items.Count + F.lstTela.Items.Count + F.lstTelaBit14.Items.Count + F.cmbTelaNome.Items.Count)
        Assert.False(F.btnSpriteInclui.Enabled)
        Assert.False(F.btnTelaNomeIncluir.Enabled)
    End Sub

    <Fact>
    Public Sub SelecionaIcone()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "", "tiro:", Linha("111"), "")
        Clica(1)
        Assert.Equal("1;0;1;1;0;1", Icones().Tag)
        Assert.True(F.btnSpriteDuplica.Enabled And F.btnSpriteInverterCor.Enabled And F.btnSpriteLibImportar.Enabled)
        ' The Move drop-down lists the other tabs.
        Assert.Equal({"tiro"}, F.btnSpriteMover.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))

        ' A click past the last icon of the tab (even where another tab's sprite sits in the
        ' list, or past all of them) clears the selection.
        For Each Coluna In {2, 6}
            Clica(1)
            Clica(Coluna)
            Assert.Equal("", Icones().Tag)
            Assert.False(F.btnSpriteInverterCor.Enabled)
            ' The buttons that act on the selection go off with it.
            Assert.False(F.btnSpriteExclui.Enabled Or F.btnSpriteDuplica.Enabled Or F.btnSpriteSubir.Enabled Or F.btnSpriteDescer.Enabled Or F.btnSpriteMover.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub EditaDesenhaOkCancela()
        Dim F = Projeto("nave:", Linha("10000000"), "", Linha("01000000"), "")
        Abre(1)
        Assert.True(F.btnSpriteAlteraOk.Enabled)
        Assert.True(F.btnSprite8x8.Checked)
        Assert.Equal("003", F.txtSpriteConst.Text)
        ' The icon tabs and the project buttons are locked while a sprite is open.
        Assert.False(F.tabSpriteIcones.Enabled)
        Assert.False(F.btnMenuNovo.Enabled)

        ' Left sets, right clears; a row below the 8x8 grid is ignored.
        Mouse(F.picSprite, MouseButtons.Left, 3 * 20 + 5, 2 * 20 + 5)
        Mouse(F.picSprite, MouseButtons.Right, 1 * 20 + 5, 5)
        Mouse(F.picSprite, MouseButtons.Left, 5, 9 * 20 + 5)
        Assert.Equal(StrDup(16, "0") & "00010000" & StrDup(104, "0"), Pixels(F, 1))
        F.btnSpriteAlteraCancel.PerformClick()
        Assert.Equal("01000000", Strings.Left(Pixels(F, 1), 8))
        Assert.False(F.btnSpriteAlteraOk.Enabled)
        Assert.True(F.tabSpriteIcones.Enabled)

        ' OK refuses a constant that is not 3 characters (516) or that another sprite has (522).
        Abre(1)
        Mouse(F.picSprite, MouseButtons.Left, 7 * 20 + 5, 7 * 20 + 5)
        F.txtSpriteConst.Text = "12"
        Responde(Sub() F.btnSpriteAlteraOk.PerformClick(), "OK")
        F.txtSpriteConst.Text = "002"
        Responde(Sub() F.btnSpriteAlteraOk.PerformClick(), "OK")
        Assert.True(F.btnSpriteAlteraOk.Enabled)
        F.txtSpriteConst.Text = "003"
        Responde(Sub() F.btnSpriteAlteraOk.PerformClick())
        Assert.False(F.btnSpriteAlteraOk.Enabled)
        Assert.Equal("1", Mid(Pixels(F, 1), 64, 1))
        ' The constants are renumbered in list order.
        Assert.Equal("002", Mid(F.lstSpriteCaptura.Items(1), 133, 3))
    End Sub

    <Fact>
    Public Sub CoresDoSprite()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("1"), "")
        Dim Vermelho As Color
        modPrincipal.DefineCor(2, "", Nothing, Vermelho)
        Abre(0)
        Mouse(F.picSpriteCor, MouseButtons.Left, 2 * 20 + 5, 5)
        Assert.Equal(2, CInt(F.picSpriteCor2a.Tag))
        Assert.Equal(Vermelho.ToArgb, F.picSpriteCor2a.BackColor.ToArgb)
        Assert.Equal(";02;", Mid(F.lstSpriteCaptura.Items(0), 129, 4))

        ' With "all" checked, OK gives the colour to every sprite of the tab; the icons are drawn in it.
        F.chkSpriteCorTodos.Checked = True
        Try
            Responde(Sub() F.btnSpriteAlteraOk.PerformClick())
        Finally
            F.chkSpriteCorTodos.Checked = False
        End Try
        Assert.Equal(";02;", Mid(F.lstSpriteCaptura.Items(1), 129, 4))
        Assert.Equal(Vermelho.ToArgb, CType(Icones().Image, Bitmap).GetPixel(54 + 4, 4).ToArgb)

        ' Only one of the two colours may be above 7.
        Clica(0)
        Mouse(F.picSpriteCor, MouseButtons.Right, 5, 25)
        Mouse(F.picSpriteCor, MouseButtons.Left, 25, 25)
        Assert.Equal(8, CInt(F.picSpriteCor2b.Tag))
        Assert.Equal(2, CInt(F.picSpriteCor2a.Tag))
        ' A colour picked with no sprite open is no backup for the next sprite opened.
        Dim Antes = F.lstSpriteCaptura.Items(1)
        Abre(1)
        F.btnSpriteAlteraCancel.PerformClick()
        Assert.Equal(Antes, F.lstSpriteCaptura.Items(1))
    End Sub

    <Fact>
    Public Sub TransformaERestaura()
        Dim Alto As New List(Of String) From {"nave:", Linha("10000000"), ""}
        For i = 1 To 16
            Alto.Add(Linha(If(i = 9, "11110000", "00000000")))
        Next
        Dim F = Projeto(Alto.ToArray)
        Dim Original = F.lstSpriteCaptura.Items(0)
        Abre(0)
        F.btnSpriteGirar1.PerformClick()
        Assert.Equal("00000001", Strings.Left(Pixels(F, 0), 8))
        F.btnSpriteGirar3.PerformClick()
        Assert.Equal("10000000", Strings.Left(Pixels(F, 0), 8))
        F.btnSpriteGirar2.PerformClick()
        Assert.Equal(StrDup(63, "0") & "1", Strings.Left(Pixels(F, 0), 64))
        F.btnSpriteDireita.PerformClick()
        Assert.Equal("10000000", Mid(Pixels(F, 0), 57, 8))
        F.btnSpriteCima1.PerformClick()
        Assert.Equal("10000000", Mid(Pixels(F, 0), 49, 8))
        F.btnSpriteInverterCor.PerformClick()
        Assert.Equal("01111111", Mid(Pixels(F, 0), 49, 8))
        Assert.Equal(StrDup(64, "0"), Mid(Pixels(F, 0), 65))
        F.btnSpriteLimpar.PerformClick()
        Assert.Equal(StrDup(128, "0"), Pixels(F, 0))
        ' Cancel brings back the record from before the first change.
        F.btnSpriteAlteraCancel.PerformClick()
        Assert.Equal(Original, F.lstSpriteCaptura.Items(0))

        ' Mirror Y of the bottom half, then of the whole 8x16 sprite.
        Abre(1)
        Assert.True(F.btnSprite8x16.Checked)
        F.btnSpriteFlipV2.PerformClick()
        Assert.Equal("11110000", Mid(Pixels(F, 1), 121, 8))
        Assert.Equal(StrDup(72, "0"), Strings.Left(Pixels(F, 1), 72))
        F.btnSpriteFlipV3.PerformClick()
        Assert.Equal("11110000" & StrDup(120, "0"), Pixels(F, 1))
        F.btnSpriteAlteraCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub ReordenaEMoveParaOutraAba()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "", "tiro:", Linha("111"), "")
        Clica(1)
        Responde(Sub() F.btnSpriteSubir.PerformClick())
        Assert.Equal("11000000", Strings.Left(Pixels(F, 0), 8))
        Assert.Equal("0;0;0;0;0;0", Icones().Tag)
        Clica(1)
        Responde(Sub() F.btnSpriteDescer.PerformClick())
        Assert.Equal("10000000", Strings.Left(Pixels(F, 1), 8))

        Clica(0)
        Responde(Sub() F.btnSpriteMover.DropDownItems(0).PerformClick())
        Assert.Equal({"1", "2"}, F.tabSpriteIcones.TabPages.Cast(Of TabPage).Select(Function(t) CStr(t.Tag)))
        Assert.Equal("11000000", Strings.Left(Pixels(F, 2), 8))
        Assert.EndsWith(";tiro", F.lstSpriteCaptura.Items(2))
        ' With its last sprite moved, the first tab takes a new one at the top of the list.
        Clica(0)
        Responde(Sub() F.btnSpriteMover.DropDownItems(0).PerformClick())
        Responde(Sub() F.btnSpriteInclui.PerformClick())
        Assert.Equal({"1", "3"}, F.tabSpriteIcones.TabPages.Cast(Of TabPage).Select(Function(t) CStr(t.Tag)))
        Assert.EndsWith(";nave", F.lstSpriteCaptura.Items(0))
    End Sub

    <Fact>
    Public Sub DuplicaIncluiEExclui()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        Clica(0)
        Responde(Sub() F.btnSpriteDuplica.PerformClick())
        Assert.Equal(Pixels(F, 0), Pixels(F, 2))
        Assert.Equal({"001", "002", "003"}, F.lstSpriteCaptura.Items.Cast(Of String).Select(Function(s) Mid(s, 133, 3)))

        ' A blank sprite in colour a, up to 16 in the tab.
        For i = 4 To 16
            Responde(Sub() F.btnSpriteInclui.PerformClick())
        Next
        Assert.Equal(StrDup(128, "0") & ";" & Format(Val(F.picSpriteCor2a.Tag), "00"), Strings.Left(F.lstSpriteCaptura.Items(15), 131))
        Responde(Sub() F.btnSpriteInclui.PerformClick(), "OK")
        Assert.Equal(16, F.lstSpriteCaptura.Items.Count)

        Clica(1)
        Responde(Sub() F.btnSpriteExclui.PerformClick(), "No")
        Assert.Equal(16, F.lstSpriteCaptura.Items.Count)
        Responde(Sub() F.btnSpriteExclui.PerformClick(), "Yes")
        Assert.Equal("10000000", Strings.Left(Pixels(F, 1), 8))
        Responde(Sub() F.btnSpriteExcluiTudo.PerformClick(), "Yes")
        Assert.Equal(0, F.lstSpriteCaptura.Items.Count)
    End Sub

    <Fact>
    Public Sub SobreposicaoSoComSpriteAberto()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "", "tiro:", Linha("111"), "")
        Clica(0)
        Assert.False(F.btnSpriteSobreposicao.Enabled)
        Abre(0)
        F.btnSpriteSobreposicao.PerformClick()
        Assert.True(F.tabSpriteIcones.Enabled)
        Clica(1)
        Assert.Equal("1;0;1;1;0;1", F.btnSpriteSobreposicao.Tag)
        ' A click past the last icon leaves the open sprite selected.
        Clica(5)
        Assert.Equal("0;0;0;0;0;0", Icones().Tag)
        ' On the other tab no icon is selected: a click there picks the icon laid over the open
        ' sprite, and the overlay still turns off, locking the tabs.
        F.tabSpriteIcones.SelectedIndex = 1
        Clica(0)
        Assert.Equal("0;0;2;0;0;2", F.btnSpriteSobreposicao.Tag)
        F.btnSpriteSobreposicao.PerformClick()
        Assert.False(F.tabSpriteIcones.Enabled)
        ' Leaving the sprite turns the overlay off, so the next double-click opens a sprite again.
        F.btnSpriteSobreposicao.PerformClick()
        F.tabSpriteIcones.SelectedIndex = 0
        F.btnSpriteAlteraCancel.PerformClick()
        Assert.False(F.btnSpriteSobreposicao.Checked Or F.btnSpriteSobreposicao.Enabled)
        Assert.True(F.tabSpriteIcones.Enabled)
        Abre(1)
        Assert.True(F.btnSpriteAlteraOk.Enabled)
        F.btnSpriteAlteraCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub AnimaASelecao()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        Clica(0)
        F.rdbSpriteAnima.PerformClick()
        Try
            Assert.True(F.rdbSpriteAnima.Checked And F.tmrAnima.Enabled)
            Assert.Equal("0;0;0", F.tmrAnima.Tag)
        Finally
            F.rdbSpriteAnima.PerformClick()
        End Try
        Assert.False(F.rdbSpriteAnima.Checked Or F.tmrAnima.Enabled)
        ' No selection: nothing starts.
        Clica(5)
        F.rdbSpriteAnima.PerformClick()
        Assert.False(F.rdbSpriteAnima.Checked Or F.tmrAnima.Enabled)
    End Sub

    '---------------------------------------------------------------------------------------------
    ' Sprite libraries
    '---------------------------------------------------------------------------------------------

    Private Shared Function Biblioteca(F As frmPrincipal, Nome As String) As ToolStripMenuItem
        Return F.btnSpriteLibLibs.DropDownItems.OfType(Of ToolStripMenuItem).FirstOrDefault(Function(i) i.Text = Nome)
    End Function

    Private Shared Function NomeArquivo(Nome As String) As Action(Of Form)
        ' Salvar may ask about an existing file: clicked later, so that question can be answered.
        Return Sub(d) d.BeginInvoke(Sub()
                                        CType(d, frmNomeArquivo).txtNomeArquivo.Text = Nome
                                        CType(d, frmNomeArquivo).btnSpriteSalvar.PerformClick()
                                    End Sub)
    End Function

    <Fact>
    Public Sub BibliotecaNovaEEscolhida()
        Dim F = Projeto("nave:", Linha("1"), "")
        F.tabSpriteTela.SelectedIndex = 1
        Try
            Assert.True(Biblioteca(F, "intellitool.tls").Checked)
            Assert.True(F.lstSpriteLibTemp.Items.Count > 0)
            ' Icon 11 selected; the library chosen below has no icons.
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 3 * 54 + 10, 54 + 10)
            Responde(Sub() F.btnSpriteLibLibsNova.PerformClick(), NomeArquivo("na:va"))
            Assert.True(File.Exists(Arquivo("nava.tls")))
            Assert.True(F.Enabled)
            ' The same name again asks before overwriting (512); No keeps the dialog open.
            Responde(Sub() F.btnSpriteLibLibsNova.PerformClick(), NomeArquivo("nava.tls"), "No",
                     New Action(Of Form)(Sub(d) CType(d, frmNomeArquivo).btnSpriteSair.PerformClick()))
            Assert.True(F.Enabled)
            ' Yes empties it.
            File.WriteAllText(Arquivo("nava.tls"), "velho;1")
            Responde(Sub() F.btnSpriteLibLibsNova.PerformClick(), NomeArquivo("nava"), "Yes")
            Assert.Equal(0, New FileInfo(Arquivo("nava.tls")).Length)
            Responde(Sub() Biblioteca(F, "nava.tls").PerformClick())
            Assert.Equal(0, F.lstSpriteLibTemp.Items.Count)
            Assert.False(Biblioteca(F, "intellitool.tls").Checked)
            ' Back on the page, the new library shows with no icon selected.
            F.tabSpriteTela.SelectedIndex = 0
            F.tabSpriteTela.SelectedIndex = 1
            Assert.Equal("", F.picSpriteLibIcone.Tag)
        Finally
            Responde(Sub() Biblioteca(F, "intellitool.tls").PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub BibliotecaImportaRenomeiaApagaExporta()
        Dim F = Projeto("nave:", Linha("11110000"), "", Linha("00001111"), "")
        Dim Arq = Arquivo("teste.tls")
        File.WriteAllText(Arq, "")
        Responde(Sub() modPrincipal.SpriteLibLista())
        F.tabSpriteTela.SelectedIndex = 1
        Try
            Responde(Sub() Biblioteca(F, "teste.tls").PerformClick())
            ' Import: the button, then a double-click on a sprite while the library is shown.
            Clica(0)
            Responde(Sub() F.btnSpriteLibImportar.PerformClick())
            Abre(1)
            Assert.False(F.btnSpriteAlteraOk.Enabled)
            Dim Linhas = File.ReadAllLines(Arq)
            Assert.Equal({"nave002;" & Pixels(F, 0), "nave003;" & Pixels(F, 1)}, Linhas)

            ' Rename: Cancel restores the name, Ok writes the file.
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 10, 10)
            Assert.True(F.btnSpriteLibRenomear.Enabled And F.btnSpriteLibExportar.Enabled)
            F.btnSpriteLibRenomear.PerformClick()
            Assert.True(F.btnSpriteLibOk.Enabled And F.btnSpriteLibCancelar.Enabled And Not F.txtSpriteLibIcone.ReadOnly)
            F.txtSpriteLibIcone.Text = "Bala"
            F.btnSpriteLibCancelar.PerformClick()
            Assert.Equal("nave002", F.txtSpriteLibIcone.Text)
            Assert.Equal(Linhas, File.ReadAllLines(Arq))
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 10, 10)
            F.btnSpriteLibRenomear.PerformClick()
            F.txtSpriteLibIcone.Text = "Bala"
            F.btnSpriteLibOk.PerformClick()
            Assert.StartsWith("Bala;", File.ReadAllLines(Arq)(0))

            ' Delete: marked "§§" until Ok; Cancelar brings it back.
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 54 + 10, 10)
            F.btnSpriteLibExcluir.PerformClick()
            Assert.StartsWith("§§nave003;", F.lstSpriteLibTemp.Items(1))
            Assert.True(F.btnSpriteLibOk.Enabled And F.txtSpriteLibIcone.ReadOnly)
            F.btnSpriteLibCancelar.PerformClick()
            Assert.StartsWith("nave003;", F.lstSpriteLibTemp.Items(1))
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 54 + 10, 10)
            F.btnSpriteLibExcluir.PerformClick()
            F.btnSpriteLibOk.PerformClick()
            Assert.Equal(1, File.ReadAllLines(Arq).Length)

            ' Export into the sprite tab: the button, then a double-click on the library icon.
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 10, 10)
            Responde(Sub() F.btnSpriteLibExportar.PerformClick())
            Mouse(F.picSpriteLibIcone, MouseButtons.Left, 10, 10)
            Responde(Sub() Mouse(F.picSpriteLibIcone, MouseButtons.Left, 10, 10, "OnDoubleClick"))
            Assert.Equal(4, F.lstSpriteCaptura.Items.Count)
            Assert.Equal(Pixels(F, 0), Pixels(F, 3))
        Finally
            Responde(Sub() Biblioteca(F, "intellitool.tls").PerformClick())
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------
    ' Screens
    '---------------------------------------------------------------------------------------------

    <Fact>
    Public Sub TelaNovaERedimensionada()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        F.tabSpriteTela.SelectedIndex = 2
        ' Cancel and the close box leave no screen.
        Responde(Sub() F.btnTelaNomeIncluir.PerformClick(), New Action(Of Form)(Sub(d) CType(d, frmTelaTamanho).btnTelaTamanhoCancela.PerformClick()))
        Responde(Sub() F.btnTelaNomeIncluir.PerformClick(), New Action(Of Form)(Sub(d) d.Close()))
        Assert.Equal(0, F.lstTela.Items.Count)
        NovaTela(F)
        Assert.Equal(StrDup(960, "0") & ";20;12;Screen0", F.lstTela.Items(0))
        Assert.Equal(240, Len(F.lstTelaBit14.Items(0)))
        Assert.True(F.cmbTelaNome.Enabled And F.btnTelaNomeAlterar.Enabled And F.btnCodigoTelaInserir.Enabled)

        Pinta(F, 3, 2)
        Responde(Sub() F.btnTelaNomeAlterar.PerformClick(), Tamanho(24, 14))
        Assert.Equal(";24;14;Screen0", Mid(F.lstTela.Items(0), 24 * 14 * 4 + 1))
        Assert.Equal("7103", Celula(F, 3, 2))
        Assert.Equal(24 * 14, Len(F.lstTelaBit14.Items(0)))
        Responde(Sub() F.btnTelaNomeAlterar.PerformClick(), Tamanho(17, 9))
        Assert.Equal(";17;9;Screen0", Mid(F.lstTela.Items(0), 17 * 9 * 4 + 1))
        Assert.Equal("7103", Celula(F, 3, 2))
    End Sub

    <Fact>
    Public Sub TelaDuplicaRenomeiaApaga()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Responde(Sub() F.btnTelaNomeDuplicar.PerformClick())
        Assert.Equal({"Screen0", "Screen02"}, F.cmbTelaNome.Items.Cast(Of String))
        Assert.EndsWith(";Screen02", F.lstTela.Items(1))
        Assert.Equal(2, F.lstTelaBit14.Items.Count)

        ' The edited name goes to the screen that was selected and to its entry (typing leaves no
        ' item selected under Mono).
        F.cmbTelaNome.SelectedIndex = -1
        F.cmbTelaNome.Text = "Fundo"
        Responde(Sub() GetType(ToolStripControlHost).GetMethod("OnLeave", Protegido).Invoke(F.cmbTelaNome, {EventArgs.Empty}))
        Assert.Equal({"Screen0", "Fundo"}, F.cmbTelaNome.Items.Cast(Of String))
        Assert.EndsWith(";Fundo", F.lstTela.Items(1))
        Assert.Equal({"Screen0", "Fundo"}, F.cmbIntycolorTelaNome.Items.Cast(Of String))

        ' The bit marks follow their screen when one is removed.
        F.lstTelaBit14.Items(1) = "1" & Mid(F.lstTelaBit14.Items(1), 2)
        F.cmbTelaNome.SelectedIndex = 0
        Responde(Sub() F.btnTelaNomeExcluir.PerformClick(), "Yes")
        Assert.Equal({"Fundo"}, F.cmbTelaNome.Items.Cast(Of String))
        Assert.StartsWith("1", F.lstTelaBit14.Items(0))
        Responde(Sub() F.btnTelaNomeExcluirTudo.PerformClick(), "Yes")
        Assert.Equal(0, F.lstTela.Items.Count + F.lstTelaBit14.Items.Count + F.cmbTelaNome.Items.Count)
        NovaTela(F)
        Assert.Equal(StrDup(240, "0"), F.lstTelaBit14.Items(0))
    End Sub

    <Fact>
    Public Sub TelaPintaRolaELimpa()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F, 60, 12)
        F.btnTelaHScroll2.PerformClick()
        F.btnTelaHScroll2.PerformClick()
        F.btnTelaHScroll2.PerformClick()
        Assert.Equal(40, F.picTelaHScroll.Value)
        F.btnTelaHScroll1.PerformClick()
        Assert.Equal(20, F.picTelaHScroll.Value)

        Pinta(F, 1, 1)
        Assert.Equal("7103", Celula(F, 21, 1))
        Pinta(F, 1, 1, MouseButtons.Right)
        Assert.Equal("0000", Celula(F, 21, 1))
        ' Shift fills the rectangle from the last click.
        Pinta(F, 0, 0)
        modPrincipal.TelaClick(0, 2 * 24 + 5, 1 * 24 + 5, "L", True)
        Assert.Equal("710371037103", Mid(F.lstTela.Items(0), 20 * 4 + 1, 12))
        Assert.Equal("710371037103", Mid(F.lstTela.Items(0), (60 + 20) * 4 + 1, 12))

        Responde(Sub() F.btnTelaEdicaoLimpar.PerformClick(), "No")
        Assert.Equal("7103", Celula(F, 20, 0))
        ' Shift with the right button clears the rectangle, colours too.
        modPrincipal.TelaClick(0, 5, 5, "R", True)
        Assert.Equal(StrDup(12, "0"), Mid(F.lstTela.Items(0), (60 + 20) * 4 + 1, 12))
        Responde(Sub() F.btnTelaEdicaoLimpar.PerformClick(), "Yes")
        Assert.Equal(StrDup(60 * 12 * 4, "0"), Split(F.lstTela.Items(0), ";")(0))
    End Sub

    <Fact>
    Public Sub TelaCopiaColaRecortaEspelha()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Pinta(F, 0, 0)
        Pinta(F, 1, 1)
        ' Each mode takes two corner clicks.
        F.btnTelaEdicaoCopiar.PerformClick()
        Pinta(F, 0, 0)
        Pinta(F, 1, 1)
        Assert.Equal("71030000|00007103|", F.btnTelaEdicaoRecortar.Tag)
        F.btnTelaEdicaoColar.PerformClick()
        Pinta(F, 19, 5)
        F.btnTelaEdicaoColar.PerformClick()
        ' The paste is clipped at the right edge.
        Assert.Equal("7103", Celula(F, 19, 5))
        Assert.Equal("0000", Celula(F, 0, 6))
        F.btnTelaEdicaoFlipX.PerformClick()
        Pinta(F, 0, 0)
        Pinta(F, 1, 0)
        Assert.Equal("00007103", Celula(F, 0, 0) & Celula(F, 1, 0))
        F.btnTelaEdicaoFlipY.PerformClick()
        Pinta(F, 1, 0)
        Pinta(F, 1, 2)
        Assert.Equal("00007103", Celula(F, 1, 0) & Celula(F, 1, 2))
        ' A cut leaves the colours of the buttons (here 7 on 12), a hex digit each, and no card.
        Mouse(F.picSpriteCor, MouseButtons.Right, 4 * 20 + 5, 20 + 5)
        F.btnTelaEdicaoRecortar.PerformClick()
        Pinta(F, 1, 2)
        Pinta(F, 1, 2)
        Assert.Equal("7C00", Celula(F, 1, 2))
        Assert.Equal("", F.btnTelaEdicaoOpcoes.Tag)
    End Sub

    <Fact>
    Public Sub TelaBits14e15()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Pinta(F, 0, 0)
        Pinta(F, 1, 0)
        Mouse(F.picSpriteCor, MouseButtons.Right, 2 * 20 + 5, 5)
        Pinta(F, 2, 0)
        F.btnTelaEdicaoBit14Marcar.PerformClick()
        Pinta(F, 5, 5)
        F.btnTelaEdicaoBit14Marcar.PerformClick()
        F.btnTelaEdicaoBit15Marcar.PerformClick()
        Pinta(F, 5, 5)
        Pinta(F, 6, 5)
        F.btnTelaEdicaoBit15Marcar.PerformClick()
        Assert.Equal("43", Mid(F.lstTelaBit14.Items(0), 5 * 20 + 6, 2))

        ' Every tile with the clicked card, here only those with the same background too.
        F.btnTelaEdicaoBit14MarcarSel.PerformClick()
        F.chkTelaEdicaoBit14Cor2.Checked = True
        Try
            Pinta(F, 0, 0)
        Finally
            F.chkTelaEdicaoBit14Cor2.Checked = False
            F.btnTelaEdicaoBit14MarcarSel.PerformClick()
        End Try
        Assert.Equal("110", Strings.Left(F.lstTelaBit14.Items(0), 3))

        F.btnTelaEdicaoBit14Limpar.PerformClick()
        Assert.Equal("000", Strings.Left(F.lstTelaBit14.Items(0), 3))
        Assert.Equal("33", Mid(F.lstTelaBit14.Items(0), 5 * 20 + 6, 2))
        F.btnTelaEdicaoBit15Limpar.PerformClick()
        Assert.Equal(StrDup(240, "0"), F.lstTelaBit14.Items(0))
    End Sub

    <Fact>
    Public Sub TelaTrocaCor()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Pinta(F, 0, 0)
        Responde(Sub() F.btnTelaEdicaoTrocarCor.PerformClick(),
                 New Action(Of Form)(Sub(d)
                                         With CType(d, frmCor)
                                             Mouse(.picCorDe, MouseButtons.Left, 7 * 20 + 5, 5)
                                             Mouse(.picCorPara, MouseButtons.Left, 5 * 20 + 5, 5)
                                             .chkCorFrente.Checked = True
                                             .chkCorFundo.Checked = False
                                             .btnCorOk.PerformClick()
                                         End With
                                     End Sub))
        Assert.Equal("5103", Celula(F, 0, 0))
        Assert.True(F.Enabled)
        Assert.EndsWith("*", F.Text)
    End Sub

    <Fact>
    Public Sub TelaConstantesRenumeradasEmTodaATela()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Pinta(F, 0, 0)
        F.picTelaVScroll.Value = 3
        Pinta(F, 0, 8)
        Assert.Equal("7103", Celula(F, 0, 11))
        ' Moving the sprite up renumbers it, on every row of the screen.
        Clica(1)
        Responde(Sub() F.btnSpriteSubir.PerformClick())
        Assert.Equal("7101", Celula(F, 0, 0))
        Assert.Equal("7101", Celula(F, 0, 11))
    End Sub

    <Fact>
    Public Sub TelaExportaBmp()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F, 24, 14)
        NovaTela(F)
        Dim Bmp = Arquivo("tela.bmp")
        ' With no project, Save asks for the file name.
        Responde(Sub() F.btnTelaSalvar.PerformClick(), Bmp, "OK")
        Using Imagem As New Bitmap(Bmp)
            Assert.Equal(New Size(160, 96), Imagem.Size)
        End Using
        ' With a project, Save and Save All write beside it, named after the screens.
        F.Tag = Arquivo("jogo.itt").Replace("/", "\")
        Responde(Sub() F.btnTelaSalvarTodos.PerformClick(), "OK")
        Using Imagem As New Bitmap(Arquivo("Screen0.bmp"))
            Assert.Equal(New Size(192, 112), Imagem.Size)
        End Using
        File.Delete(Arquivo("Screen1.bmp"))
        Responde(Sub() F.btnTelaSalvar.PerformClick(), "OK")
        Assert.True(File.Exists(Arquivo("Screen1.bmp")))
        F.Tag = ""
    End Sub

    <Fact>
    Public Sub TelaIntycolorEInsereNoCodigo()
        Dim F = Projeto("nave:", Linha("1"), "", Linha("11"), "")
        NovaTela(F)
        Pinta(F, 0, 0)
        Responde(Sub() F.btnTelaIntycolor.PerformClick())
        Assert.Equal(Color.Transparent, F.tabTilesLog1.BackColor)
        Assert.Contains("bitmaps_Screen0:", Texto(F.txtTilesLog2))
        Dim Codigo = Texto(F.txtTilesLog2)

        ' New inserts the code at the caret; Update replaces the blocks of the screen.
        Dim Ed As Object = Nothing
        modPrincipal.EncontraCaixaTxtAtual(Ed)
        Ed.Text = "' jogo" & vbCrLf
        Responde(Sub() F.btnTelaInserirNovo.PerformClick())
        Responde(Sub() F.btnTelaInserirAtualizar.PerformClick())
        Responde(Sub() F.btnTelaInserirAtualizar.PerformClick())
        Assert.Equal(1, Split(Texto(Ed), "bitmaps_Screen0:").Length - 1)
        Assert.Equal(Split(Codigo, "DATA").Length, Split(Texto(Ed), "DATA").Length)

        ' With bit 14, the marked tiles of the screen data get the bank added.
        F.btnTelaParmBit14.Checked = True
        Try
            F.btnTelaEdicaoBit14Marcar.PerformClick()
            Pinta(F, 0, 0)
            F.btnTelaEdicaoBit14Marcar.PerformClick()
            Responde(Sub() F.btnTelaIntycolor.PerformClick())
        Finally
            F.btnTelaParmBit14.Checked = False
        End Try
        Dim Dados = Split(Texto(F.txtTilesLog2), "Screen0:" & vbLf).Last
        Assert.StartsWith(vbTab & "DATA $4", Dados)
        ' With no converter the log is one line, the command's error: red, and no error box.
        SemConversor(Sub() F.btnTelaIntycolor.PerformClick())
        Assert.Equal(Color.Red, F.tabTilesLog1.BackColor)
    End Sub
End Class
