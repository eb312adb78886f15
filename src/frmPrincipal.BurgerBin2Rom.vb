' Connects the main form's events and toolbar buttons to helper routines defined elsewhere in the
' partial class, and holds the logic for the Bin2Rom tab and part of the code editor tab. The
' Burger buttons pass a mode number and an optional path to shared routines, and they clear the
' screen only when a by-reference result comes back True. Bin2Rom takes a tool name from the words
' of cmbBin2RomSoft, runs that executable from CaminhoLib on the chosen file, and shows its
' combined output. The code handlers read and write the current editor's Tag and bookmarks.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "frmPrincipal"

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim intResposta As Integer

        ' intResposta starts at zero and is passed by reference. A positive value left in it
        ' cancels the close, and zero lets the form close.
        intResposta = 0
        VerificaSalvaProjeto(intResposta)

        If intResposta > 0 Then e.Cancel = True
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Inicializa()
    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize can fire before the form is shown, so layout is only recalculated once the form
        ' is visible.
        If Me.Visible Then RedimensionaForm()
    End Sub

#End Region

#Region "Menu"

    Private Sub btnBurgerAbrir_Click(sender As Object, e As EventArgs) Handles btnBurgerAbrir.Click
        BurgerAbre(0, "")
    End Sub

    Private Sub btnBurgerExportar_Click(sender As Object, e As EventArgs) Handles btnBurgerExportar.Click
        ' Every asterisk is stripped from the displayed file name before it is passed with mode 1.
        ' Testar uses mode 0 with an empty name.
        BurgerTesta(1, Replace(Trim(txtTelaBurgerArquivo.Text), "*", ""))
    End Sub

    Private Sub btnBurgerExtrair_Click(sender As Object, e As EventArgs) Handles btnBurgerExtrair.Click
        BurgerExtrai()
    End Sub

    Private Sub btnBurgerGrade_CheckedChanged(sender As Object, e As EventArgs) Handles btnBurgerGrade.CheckedChanged
        If btnBurgerGrade.Checked Then
            picTelaBurgerGrade.Visible = True
        Else
            picTelaBurgerGrade.Visible = False
        End If
    End Sub

    Private Sub btnBurgerLimpar_Click(sender As Object, e As EventArgs) Handles btnBurgerLimpar.Click
        BurgerLimpaVariaveis(0, True)
    End Sub

    Private Sub btnBurgerLimparTudo_Click(sender As Object, e As EventArgs) Handles btnBurgerLimparTudo.Click
        Dim bolRetorno As Boolean
        ' BurgerLimpaVariaveis must set bolRetorno to True; otherwise the file name and log stay
        ' as they are.
        bolRetorno = False
        BurgerLimpaVariaveis(1, bolRetorno)
        If Not bolRetorno Then Exit Sub
        txtTelaBurgerArquivo.Text = ""
        txtBurgerLog.Text = ""
    End Sub

    Private Sub btnBurgerNovo_Click(sender As Object, e As EventArgs) Handles btnBurgerNovo.Click
        Dim bolRetorno As Boolean
        ' Same sequence as Limpar Tudo: the fields are cleared only if the call reports True
        ' through bolRetorno.
        bolRetorno = False
        BurgerLimpaVariaveis(1, bolRetorno)
        If Not bolRetorno Then Exit Sub
        txtTelaBurgerArquivo.Text = ""
        txtBurgerLog.Text = ""
    End Sub

    Private Sub btnBurgerPadrao_Click(sender As Object, e As EventArgs) Handles btnBurgerPadrao.Click
        BurgerAbre(1, CaminhoLib & "\BTLevels.txt")
    End Sub

    Private Sub btnBurgerSalvar_Click(sender As Object, e As EventArgs) Handles btnBurgerSalvar.Click
        Dim bolRetorno As Boolean

        ' bolRetorno starts as False by default, so saving goes ahead only if BurgerVerifica sets
        ' it. BurgerSalva gets 0 for Salvar and 1 for Salvar Como.
        BurgerVerifica(bolRetorno)

        If Not bolRetorno Then Exit Sub
        BurgerSalva(0)
    End Sub

    Private Sub btnBurgerSalvarComo_Click(sender As Object, e As EventArgs) Handles btnBurgerSalvarComo.Click
        Dim bolRetorno As Boolean

        BurgerVerifica(bolRetorno)

        If Not bolRetorno Then Exit Sub
        BurgerSalva(1)
    End Sub

    Private Sub btnBurgerTestar_Click(sender As Object, e As EventArgs) Handles btnBurgerTestar.Click
        BurgerTesta(0, "")
    End Sub

    Private Sub btnBurgerTelaAtalho1_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho1.Click
        BurgerTelaAtalhoMarca()
        ' The selection-changed handler is called directly so the screen is refreshed after
        ' marking; all seven shortcut buttons follow this same pair of calls.
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho2_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho2.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho3_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho3.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho4_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho4.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho5_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho5.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho6_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho6.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub btnBurgerTelaAtalho7_Click(sender As Object, e As EventArgs) Handles btnBurgerTelaAtalho7.Click
        BurgerTelaAtalhoMarca()
        cmbTelaBurgerNome_SelectedIndexChanged(sender, e)
    End Sub

#End Region

#Region "Bin2Rom"

    Private Sub btnBin2RomAbrir_Click(sender As Object, e As EventArgs) Handles btnBin2RomAbrir.Click
        On Error GoTo Erro_btnBin2RomAbrir

        Dim strArquivo As String
        Dim strCamposMsg(2) As String
        Dim strCamposExt(1) As String

        ' The first word of the combo text, lowercased, is the input extension. For "Bin to Rom"
        ' this gives "bin". With no space in the text, InStr returns 0 and the extension is empty.
        strCamposExt(0) = LCase(Trim(Strings.Left(cmbBin2RomSoft.Text, InStr(cmbBin2RomSoft.Text, " "))))

        With dlgOpenFile
            .Multiselect = False
            'Parametro#563 = "Arquivos váridos do Bin2Rom*"
            strCamposMsg(0) = "563"
            MensagemBusca(strCamposMsg(0))
            ' MensagemBusca hands back the message text in the same variable, and each "%" in it
            ' is replaced by the uppercased extension.
            strCamposMsg(0) = Replace(strCamposMsg(0), "%", UCase(strCamposExt(0)))
            'Parametro#518 = "Todos"
            strCamposMsg(1) = "518"
            MensagemBusca(strCamposMsg(1))
            ' The filter alternates description and pattern. For "bin" it offers "*.bin" first and
            ' "*.*" second.
            .Filter = strCamposMsg(0) & "|*." & strCamposExt(0) & "|" & strCamposMsg(1) & "|*.*"
            .FileName = ""
            .ShowDialog()
            ' FileName was set to "" before the dialog opened, so an empty name here means the
            ' user cancelled.
            If Trim(.FileName) = "" Then Exit Sub
            strArquivo = .FileName
        End With

        txtBin2RomLog.Text = ""

        ' The last word of the combo text, found after the last space, becomes the output
        ' extension. "Bin to Rom" gives "rom".
        strCamposExt(1) = LCase(Trim(Strings.Right(cmbBin2RomSoft.Text, Len(cmbBin2RomSoft.Text) - InStrRev(cmbBin2RomSoft.Text, " "))))
        txtBin2RomEntrada.Text = strArquivo
        ' The output path is the input path with the last word of the combo as its extension.
        ' For example, C:\x\demo.bin with last word "rom" gives C:\x\demo.rom.
        txtBin2RomSaida.Text = IO.Path.ChangeExtension(strArquivo, strCamposExt(1))

        Exit Sub

Erro_btnBin2RomAbrir:
        'Parametro#553 = "Ocorreu um erro ao abrir o arquivo: "
        strCamposMsg(0) = "553"
        MensagemBusca(strCamposMsg(0))
        ' The looked-up message is followed by the error number and, on a new line, the
        ' description.
        MsgBox(strCamposMsg(0) & Err.Number & vbCr & Err.Description, vbCritical, "")
        Err.Clear()

        Exit Sub

    End Sub

    Private Sub btnBin2RomSalvar_Click(sender As Object, e As EventArgs) Handles btnBin2RomSalvar.Click
        ' Nothing runs until an input file has been chosen.
        If Trim(txtBin2RomEntrada.Text) = "" Then Exit Sub

        On Error GoTo Erro_btnBin2RomSalvar

        Dim strExecutavel As String
        Dim strCamposMsg(2) As String
        Dim objProcesso As System.Diagnostics.Process
        Dim objJanela As Object
        Dim strTemp As String
        Dim tskErro As Task(Of String)

        ' The executable name is first word + "2" + last word + ".exe" inside CaminhoLib. "Bin to
        ' Rom" gives CaminhoLib\bin2rom.exe.
        strExecutavel = CaminhoLib & "\" & LCase(Trim(Strings.Left(cmbBin2RomSoft.Text, InStr(cmbBin2RomSoft.Text, " ")))) + "2" + LCase(Trim(Strings.Right(cmbBin2RomSoft.Text, Len(cmbBin2RomSoft.Text) - InStrRev(cmbBin2RomSoft.Text, " ")))) + ".exe"

        strCamposMsg(0) = """" + txtBin2RomEntrada.Text + """"
        strCamposMsg(1) = Strings.Right(strExecutavel, Len(strExecutavel) - InStrRev(strExecutavel, "\"))
        ' This builds the log heading: the executable's base name in upper case over a rule of "─"
        ' as long as the name. "bin2rom.exe" gives "BIN2ROM" above seven dashes.
        strCamposMsg(1) = UCase(Strings.Left(strCamposMsg(1), InStr(strCamposMsg(1), ".") - 1) & vbCrLf & New String("─"c, InStrRev(strCamposMsg(1), ".") - 1))

        ' The input path is quoted so spaces survive as one argument, and backslashes become "/"
        ' in both the tool path and the argument.
        objJanela = New ProcessStartInfo(Replace(strExecutavel, "\", "/"), Replace(strCamposMsg(0), "\", "/"))
        objJanela.WindowStyle = ProcessWindowStyle.Minimized
        ' UseShellExecute must be False for the output and error streams to be redirected.
        objJanela.UseShellExecute = False
        objJanela.CreateNoWindow = True
        objJanela.RedirectStandardOutput = True
        objJanela.RedirectStandardError = True

        objProcesso = System.Diagnostics.Process.Start(objJanela)
        ' Standard error is read asynchronously while standard output is read to its end, so a
        ' full error pipe cannot block the child while this thread waits on output.
        tskErro = objProcesso.StandardError.ReadToEndAsync()
        ' Standard output comes first in the log, then standard error.
        strCamposMsg(2) = objProcesso.StandardOutput.ReadToEnd() & tskErro.Result
        ' WaitForExit makes sure ExitCode is available before it is tested below.
        objProcesso.WaitForExit()
        With Me
            .txtBin2RomLog.Text = strCamposMsg(1) & vbCrLf & strCamposMsg(2) & vbCrLf
            ' The log turns bisque when the output contains "Error:" or the tool exits with a
            ' nonzero code, and white otherwise.
            If InStr(strCamposMsg(2), "Error:") > 0 Or objProcesso.ExitCode <> 0 Then
                .txtBin2RomLog.BackColor = Color.Bisque
            Else
                .txtBin2RomLog.BackColor = Color.White
            End If
        End With

        Exit Sub

Erro_btnBin2RomSalvar:
        'Parametro#553 = "Ocorreu um erro ao executar este comando: "
        strTemp = "553"
        MensagemBusca(strTemp)
        MsgBox(strTemp & Err.Number & vbCr & Err.Description, vbCritical, "")
        Err.Clear()

    End Sub

#End Region

#Region "Código"

    Private Sub btnCodigoAbrir_Click(sender As Object, e As EventArgs) Handles btnCodigoAbrir.Click
        Dim strArquivo As String
        Dim strCampos(5) As String

        With dlgOpenFile
            .Multiselect = False
            'Parametro#502 = "Arquivos Basic|*.bas|"
            strCampos(0) = "502"
            MensagemBusca(strCampos(0))
            'Parametro#501 = "Arquivos Assembly|*.asm|"
            strCampos(1) = "501"
            MensagemBusca(strCampos(1))
            'Parametro#518 = "Todos"
            strCampos(5) = "518"
            MensagemBusca(strCampos(5))
            .Filter = strCampos(0) & "|*.bas|" & strCampos(1) & "|*.asm|" & strCampos(5) & "|*.*"
            .FileName = ""
            .ShowDialog()
            If Trim(.FileName) = "" Then Exit Sub
            ' Mono's dialogs answer with "/"; the program keeps paths in the Windows form.
            .FileName = Replace(.FileName, "/", "\")

            ' Everything after the last backslash is the tab caption; CriaTab gets that name and
            ' the full path.
            strArquivo = Strings.Right(.FileName, Len(.FileName) - InStrRev(.FileName, "\"))

            CriaTab(strArquivo, .FileName)
        End With
    End Sub

    Private Sub btnCodigoAsm_Click(sender As Object, e As EventArgs) Handles btnCodigoAsm.Click
        btnCodigoAsm.Checked = True
        btnCodigoBas.Checked = False
        btnCodigoSpriteInserir.Enabled = False

        ' TipoArqAtual 1 marks Assembly here; the Basic button sets 0.
        TipoArqAtual = 1

        Dim wCaixa As Object

        EncontraCaixaTxtAtual(wCaixa)

        'Salva tipo de arquivo na aba
        With wCaixa
            If Trim(.Tag) <> "" Then
                ' The first character of the editor's Tag holds the file type and the rest is
                ' kept. For example, "0abc" becomes "1abc"; an empty Tag becomes just the type
                ' digit.
                .Tag = TipoArqAtual & Strings.Right(.Tag, Len(.Tag) - 1)
            Else
                .Tag = TipoArqAtual
            End If

            'Remove breakpoints manualmente
            .Bookmarks.Remove(.Selection.Start.iLine)
        End With

        AtualizaTxtCores(wCaixa, 1)

    End Sub

    Private Sub btnCodigoBas_Click(sender As Object, e As EventArgs) Handles btnCodigoBas.Click
        btnCodigoBas.Checked = True
        btnCodigoAsm.Checked = False
        btnCodigoSpriteInserir.Enabled = True

        ' Sprite insertion is enabled only for Basic files; the Assembly button disables it.
        TipoArqAtual = 0

        'Habilita botão de sprites se o menu já foi construído
        If btnCodigoSpriteLista.DropDownItems.Count > 4 Then btnCodigoSpriteLista.Enabled = True

        Dim wCaixa As Object

        EncontraCaixaTxtAtual(wCaixa)

        'Salva tipo de arquivo na aba
        With wCaixa
            If Trim(.Tag) <> "" Then
                .Tag = TipoArqAtual & Strings.Right(.Tag, Len(.Tag) - 1)
            Else
                .Tag = TipoArqAtual
            End If

            'Remove breakpoints manualmente
            .Bookmarks.Remove(.Selection.Start.iLine)
        End With

        AtualizaTxtCores(wCaixa, 0)

    End Sub

    Private Sub btnCodigoBreak_DropDownOpening(sender As Object, e As EventArgs) Handles btnCodigoBreak.DropDownOpening
        Dim strNome As String
        Dim strLinha As String
        Dim strNumera As String
        Dim intCont As Integer
        Dim intCampos As Integer
        Dim objNovoItem As ToolStripItem
        Dim wCaixa As FastColoredTextBoxNS.FastColoredTextBox

        ' lstTemp is a scratch list used to collect the menu captions before the drop-down is
        ' rebuilt.
        lstTemp.Items.Clear()

        'Carrega tela
        EncontraCaixaTxtAtual(wCaixa)

        'Carrega breakpoints
        With wCaixa
            For intCont = 0 To .Bookmarks.Count - 1
                strLinha = .Lines(.Bookmarks.GetBookmark(intCont).LineIndex)

                ' A line with both "PROCEDURE" and ":" is named by the text before its first
                ' colon. Any other line shows its first 15 trimmed characters, plus "..." when it
                ' is longer.
                If InStr(UCase(strLinha), "PROCEDURE") > 0 And InStr(UCase(strLinha), ":") > 0 Then
                    strNome = Trim(Strings.Left(strLinha, InStr(strLinha, ":") - 1))
                Else
                    strNome = Trim(Strings.Left(Trim(strLinha), 15))
                    If Len(Trim(strLinha)) > 15 Then strNome = strNome & "..."
                End If

                ' Bookmark line indexes are zero-based, so 1 is added to show the editor's line
                ' number.
                strNumera = Format(.Bookmarks.GetBookmark(intCont).LineIndex + 1, New String("0"c, Len(.LinesCount + 1)))
                lstTemp.Items.Add("[" & strNumera & "] " & strNome)
            Next
        End With

        'Carrega lista de breakpoints
        btnCodigoBreak.DropDownItems.Clear()
        ' The menu was cleared above, so it is rebuilt each time it opens and lists only the
        ' current editor's bookmarks.
        For intCampos = 0 To lstTemp.Items.Count - 1
            objNovoItem = btnCodigoBreak.DropDownItems.Add(lstTemp.Items(intCampos))
            ' Each item stores the editor's Name in Tag, which identifies the source editor to the
            ' shared click handler.
            objNovoItem.Tag = wCaixa.Name
            AddHandler objNovoItem.Click, AddressOf CodigoBreakpoint_Click
        Next

    End Sub

#End Region

End Class
