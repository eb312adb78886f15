Imports System.IO
Imports FastColoredTextBoxNS

Partial Module modPrincipal

    ' The 16 Intellivision colours, index = column + row * 8 on the 8x2 palettes.
    Private CoresNomes() As String = {"BLACK", "BLUE", "RED", "TAN", "DARKGREEN", "GREEN", "YELLOW", "WHITE", "GREY", "CYAN", "ORANGE", "BROWN", "PINK", "LIGHTBLUE", "YELLOWGREEN", "PURPLE"}
    ''' <summary>
    ''' The colour values sit in the same order as CoresNomes, so one index picks both the name and
    ''' the colour. DefineCor adds full opacity when it builds a Color from a value here.
    ''' </summary>
    Private CoresValores() As Integer = {&HC0005, &H2DFF, &HFF3D10, &HC9CFAB, &H386B3F, &HA756, &HFAEA50, &HFFFCFF, &HBDACC8, &H24B8FF, &HFFB41F, &H546E00, &HFF4E57, &HA496FF, &H75CC80, &HB51A58}
    ''' <summary>
    ''' Slots 0 to 16 hold one brush per palette index plus slot 16 for anything out of range.
    ''' DefineCor creates each brush on first use and then returns the same object every time.
    ''' </summary>
    Private CoresPinceis(16) As Brush
    ' Syntax styles: 0 text, 1 number, 2 keyword, 3 comment; EstiloCorSelect is the sixth colour.
    Private EstiloTxt(3) As Style
    ''' <summary>
    ''' Regex patterns are indexed by (file type, style): row 0 is IntyBASIC and row 1 is assembly.
    ''' The columns line up with EstiloTxt, so column i is painted with EstiloTxt(i).
    ''' AtualizaTxtCores(Nothing, …) must build this table before TxtCores_TextChanged reads it.
    ''' </summary>
    Private PadraoTxt(,) As String
    ''' <summary>
    ''' The default Tag of a new code tab is a set of ";"-separated fields in the order of the
    ''' Opcoes array in AtualizaParmsProjeto. Fields past its end come back empty there, which
    ''' leaves those buttons unchecked.
    ''' </summary>
    Private Const ParmsProjetoPadrao As String = "0;0;;;0;0;1;0;;0;1;0;0;0;0;0;0;;"

    '=================================================================================================================
    '= Início do programa (frmPrincipal_Load)
    '=================================================================================================================
    Public Sub Inicializa()
        ' This settings file holds one line per lstParms item. AtualizaParmsConfig writes it back
        ' in the same order.
        Dim Arquivo As String = CaminhoAppData & "IntelliTool.001"
        Dim NroArq As Integer
        Dim Item As Integer

        ' The steps below run in a set order: settings first, then messages, then editor styles,
        ' then the screens that depend on them.
        With frmPrincipal
            ' The designer's items are the defaults; the settings file replaces them line by line.
            If Dir(Arquivo) <> "" Then
                NroArq = FreeFile()
                FileOpen(NroArq, Arquivo, OpenMode.Input)
                ' Reading stops at end of file or when every designer item has been replaced.
                ' Extra lines in the file are ignored, and a short file leaves the later designer
                ' defaults in place.
                Do While Not EOF(NroArq) And Item < .lstParms.Items.Count
                    .lstParms.Items(Item) = LineInput(NroArq)
                    Item += 1
                Loop
                FileClose(NroArq)
            End If
            ' MensagemCarrega only appends, so the list is emptied first to keep a second load
            ' from duplicating lines.
            .lstMsgs.Items.Clear()
            MensagemCarrega()
            Arquivo = CaminhoAppData & "IntelliTool.003"
            .lstHelp.Items.Clear()
            ' The help file is optional. Without it the help list stays empty and no message is
            ' shown.
            If Dir(Arquivo) <> "" Then .lstHelp.Items.AddRange(File.ReadAllLines(Arquivo))

            ' This resets LinhaVoltar to a single element.
            ReDim LinhaVoltar(0)
            ' This builds EstiloTxt and PadraoTxt before any editor exists. CriaTab and
            ' TxtCores_TextChanged use them without checking.
            AtualizaTxtCores(Nothing, 0)
            For Item = 0 To 7
                ' Each row is 360 "0" characters, giving eight blank rows for lstTelaBurger.
                .lstTelaBurger.Items.Add(StrDup(360, "0"))
            Next
            ' The same bitmap layout is used by the picker's clicks: column = x \ 20, row = y \
            ' 20.
            .picSpriteCor.Image = PaletaDesenha()

            AtualizaMenuRecentes(0, "", "")
            SpriteLibLista()
            BurgerTelaSpriteCarrega()
            BurgerTelaAtalhoCria()
            ' Set here: its handler draws the map, which needs the whole form built.
            .cmbTelaBurgerNome.SelectedIndex = 0
            ' The main form's captions are set in the language from lstParms item 0. This needs
            ' the messages loaded above.
            AtualizaRotulos(frmPrincipal, 1)

            ' Even states disable their groups: sprite tabs, icon actions, sprite edit, library
            ' Ok/Cancel, code-tab buttons, screen buttons and library icon buttons. The form
            ' therefore starts with nothing open.
            For Each Estado As Integer In {0, 2, 4, 6, 10, 13, 14}
                DesHabBotoes(Estado)
            Next
            ' Field 8 of the "Geral" line is written by AtualizaParmsConfig from chkOpcoes5; field
            ' 0 is the "Geral" label itself.
            If Split(.lstParms.Items(1), ";")(8) = "1" Then .WindowState = FormWindowState.Maximized
            .tabGeral.SelectedIndex = 0
            ' Sizes are computed after a possible maximize so they match the final window.
            RedimensionaForm()
        End With
    End Sub

    ''' <summary>
    ''' The 8x2 palette of the sprite and colour pickers, 20 px a colour.
    ''' </summary>
    Public Function PaletaDesenha() As Bitmap
        ' 8 columns by 2 rows of 20 px squares makes a 160x40 bitmap.
        Dim Paleta As New Bitmap(160, 40)
        Dim Pincel As Brush
        Using Graf As Graphics = Graphics.FromImage(Paleta)
            For Indice = 0 To 15
                ' Only the brush is used here; the name and colour outputs are thrown away.
                DefineCor(Indice, "", Pincel, Nothing)
                ' For example, index 9 lands at x = (9 Mod 8) * 20 = 20 and y = (9 \ 8) * 20 = 20,
                ' the second square of the bottom row.
                Graf.FillRectangle(Pincel, (Indice Mod 8) * 20, (Indice \ 8) * 20, 20, 20)
            Next
        End Using
        ' The caller owns the bitmap. The brushes stay cached in CoresPinceis and are not disposed
        ' here.
        Return Paleta
    End Function

    '=================================================================================================================
    '= Cores do Intellivision
    '=================================================================================================================
    Public Sub DefineCor(ByVal Indice As Integer, ByRef Nome As String, ByRef Pincel As Brush, ByRef Cor As Color)
        ' Index 16 (the BurgerTime bonus piece) is out of the palette; white shows on the black map.
        If Indice < 0 Or Indice > 15 Then Indice = 16
        ' After the clamp above, only 0 to 15 reach the palette branch. Negative or too-large
        ' inputs end up in slot 16.
        If Indice < 16 Then
            ' Color.FromArgb(Integer) reads the top byte as alpha, which is zero in these values.
            ' Re-wrapping with 255 makes the colour opaque.
            Cor = Color.FromArgb(255, Color.FromArgb(CoresValores(Indice)))
            ' The name is built as a suffix starting with " + ", ready to be appended to a sprite
            ' expression. Index 16 gives an empty suffix.
            Nome = " + SPR_" & CoresNomes(Indice)
        Else
            Cor = Color.White
            Nome = ""
        End If
        ' The brush is made once per index, from the colour computed on that first call. Callers
        ' must not dispose it, since later calls hand out the same object.
        If CoresPinceis(Indice) Is Nothing Then CoresPinceis(Indice) = New SolidBrush(Cor)
        Pincel = CoresPinceis(Indice)
    End Sub

    '=================================================================================================================
    '= Localiza controles atuais
    '=================================================================================================================
    Public Sub EncontraCaixaTxtAtual(ByRef Caixa As Object)
        ' Left as it is when no code tab is selected; OnPaint of tabCodigo calls this on every paint.
        With frmPrincipal.tabCodigo
            ' Caixa is only assigned when a tab with a child control is selected, so callers must
            ' give it a usable starting value.
            If .SelectedIndex > -1 AndAlso .SelectedTab.Controls.Count > 0 Then Caixa = .SelectedTab.Controls(0)
        End With
    End Sub

    Public Sub EncontraPicIconeAtual(ByRef Pic As Object)
        With frmPrincipal.tabSpriteIcones
            ' When no icon tab is selected Pic becomes Nothing. Callers such as RedimensionaForm
            ' only call this while a sprite is being edited.
            If .SelectedIndex = -1 Then Pic = Nothing Else Pic = .SelectedTab.Controls(0)
        End With
    End Sub

    ''' <summary>
    ''' Testar compiles the current tab: when it holds a file that another open tab INCLUDEs, or
    ''' assembly, the tab with the main BASIC program is made current first.
    ''' </summary>
    Public Sub EncontraCaixaTxtBas()
        Dim Caixa As Object
        Dim Nome As String
        With frmPrincipal.tabCodigo
            ' With no tab selected nothing changes, including TipoArqAtual and the Bas/Asm
            ' buttons.
            If .SelectedIndex = -1 Then Exit Sub
            ' The unsaved marker is removed and the name lowercased to match the include text. For
            ' example, tab "Game.bas*" gives "game.bas".
            Nome = LCase(Replace(.SelectedTab.Text, "*", ""))
            For Aba = 0 To .TabCount - 1
                Caixa = .TabPages(Aba).Controls(0)
                ' The current tab and assembly tabs (Tag starting with "1") are never chosen as
                ' the program to build.
                If Aba <> .SelectedIndex And Left(Caixa.Tag, 1) <> "1" Then
                    ' A tab is picked when its lowercased text contains include "name" with
                    ' exactly one space, or for any other BASIC tab when the current one is
                    ' assembly. Exit For makes the first match in tab order win.
                    If InStr(LCase(Caixa.Text), "include """ & Nome & """") > 0 Or Left(.SelectedTab.Controls(0).Tag, 1) = "1" Then
                        .SelectedIndex = Aba
                        Exit For
                    End If
                End If
            Next
            ' The type is re-read from whichever tab is now selected, so the Bas/Asm buttons
            ' reflect the file that will be compiled.
            TipoArqAtual = Val(Left(.SelectedTab.Controls(0).Tag, 1))
            frmPrincipal.btnCodigoBas.Checked = (TipoArqAtual = 0)
            frmPrincipal.btnCodigoAsm.Checked = (TipoArqAtual = 1)
        End With
    End Sub

    Public Sub AtualizaStatusProjeto()
        ' The "*" is added only once, however many changes are made.
        If Not frmPrincipal.Text.EndsWith("*") Then frmPrincipal.Text &= "*"
    End Sub

    '=================================================================================================================
    '= Abas de código
    '=================================================================================================================
    Public Sub CriaTab(ByVal Nome As String, ByVal Caminho As String)
        Dim Pag As New TabPage
        Dim Caixa As New FastColoredTextBox
        Dim Num As Integer
        Dim Msg As String

        ' A path that no longer exists shows message 547 with the path and passes the entry to
        ' AtualizaMenuRecentes with mode 4. No tab is created.
        If Caminho <> "" And Dir(Caminho) = "" Then
            Msg = "547" : MensagemBusca(Msg)
            MsgBox(Msg & vbCr & Caminho, MsgBoxStyle.Critical, "")
            AtualizaMenuRecentes(4, Nome, Caminho)
            Exit Sub
        End If

        With frmPrincipal.tabCodigo
            ' The first free number names both the page and its only child, the editor.
            Do While .TabPages.ContainsKey("txtCodigoAba" & Num)
                Num += 1
            Loop
            Pag.Name = "txtCodigoAba" & Num
            Pag.Text = Nome
            ' Each tab starts with default options. AtualizaParmsProjeto(2) below copies them into
            ' the buttons.
            Pag.Tag = ParmsProjetoPadrao
            ' TipoArqAtual is shared state: ".asm" (any case) gives 1, and every other extension
            ' or an empty path gives 0.
            If LCase(Right(Caminho, 4)) = ".asm" Then TipoArqAtual = 1 Else TipoArqAtual = 0
            With Caixa
                .Name = "txtCodigo" & Num
                ' Tag is the type digit followed by the path, e.g. "1" & "C:\src\a.asm". An
                ' unsaved file has only the digit. SalvaCodigo treats a Tag of length 1 or less as
                ' never saved and strips the digit to get the path.
                .Tag = TipoArqAtual & Caminho
                If Caminho <> "" Then .Text = File.ReadAllText(Caminho)
                ' These use the same margins as RedimensionaForm, so a new editor matches the
                ' resized ones.
                .Width = frmPrincipal.tabCodigo.Width - 8
                .Height = frmPrincipal.tabCodigo.Height - 33
                AddHandler .KeyDown, AddressOf AlterouTxt_KeyDown
                AddHandler .MouseDown, AddressOf AlterouTxt_MouseDown
                AddHandler .SelectionChangedDelayed, AddressOf AlterouTxt_SelectionChangedDelayed
                AddHandler .TextChanged, AddressOf AlterouTxt_TextChanged
                ' The Paint handler keeps track of the focused editor. TxtCores_TextChanged is
                ' attached separately by AtualizaTxtCores.
                AddHandler .Paint, AddressOf FocoTxt_Paint
            End With
            Pag.Controls.Add(Caixa)
            .TabPages.Add(Pag)
            ' The page must be selected before the calls below, since they act on the selected
            ' tab.
            .SelectedTab = Pag
        End With

        AtualizaOpcoes("")
        AtualizaTxtCores(Caixa, TipoArqAtual)
        DesHabBotoes(9)
        ' Mode 2 loads the default Tag just set into the option buttons and records AbaAtiva.
        AtualizaParmsProjeto(2)
        ' The sprite buttons are refreshed because some of them depend on a code tab being open.
        SpriteAtualizaBotoes(0)
        Caixa.Focus()
    End Sub

    ''' <summary>
    ''' Parm = True closes the selected code tab, asking to save it as its close button does;
    ''' False closes every tab without asking (the project was already asked about).
    ''' </summary>
    Public Sub LimpaCodigos(ByVal Parm As Boolean)
        Dim Msg As String
        Dim Resposta As Integer
        With frmPrincipal
            ' The focus leaves the pages first: Mono fails when a focused last page is removed.
            .tabCodigo.Focus()
            If Parm Then
                If .tabCodigo.SelectedIndex = -1 Then Exit Sub
                ' A "*" in the tab text means unsaved changes, so only those tabs ask.
                If InStr(.tabCodigo.SelectedTab.Text, "*") > 0 Then
                    Msg = "517" : MensagemBusca(Msg)
                    Select Case MsgBox(Msg, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, Msg)
                        Case MsgBoxResult.Yes
                            ' Resposta is 0 here and NumAba -1 means the selected tab. SalvaCodigo
                            ' sets Resposta to -1 when its save dialog is cancelled, and then the
                            ' tab stays open.
                            SalvaCodigo(Resposta, -1)
                            If Resposta = -1 Then Exit Sub
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Answering No drops the changes and removes the tab without saving.
                .tabCodigo.TabPages.Remove(.tabCodigo.SelectedTab)
            Else
                ' Under Mono, clearing the pages while an editor has the focus fails unless none is selected.
                .tabCodigo.SelectedIndex = -1
                .tabCodigo.TabPages.Clear()
            End If
            ' When the last tab is gone, the code buttons are disabled and the project title is
            ' reset. Otherwise closing a single tab marks the project as changed.
            If .tabCodigo.TabCount = 0 Then
                DesHabBotoes(10)
                .Text = "IntelliTool"
            ElseIf Parm Then
                AtualizaStatusProjeto()
            End If
            ' These log tab colours are reset because they may have been changed for the closed
            ' code.
            .tabLogBasic.BackColor = Color.Transparent
            .tabLogAS1600.BackColor = Color.Transparent
            .lblCapsLock.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Asks about the open project (VerificaSalvaProjeto) and, unless cancelled, starts a new one.
    ''' </summary>
    Public Sub LimpaTudo(ByRef Retorno As Integer)
        ' VerificaSalvaProjeto fills Retorno. A positive value leaves the project and every list
        ' untouched.
        VerificaSalvaProjeto(Retorno)
        If Retorno > 0 Then Exit Sub
        With frmPrincipal
            ' False closes every tab without per-file questions, since the project question was
            ' already answered.
            LimpaCodigos(False)
            .tabSpriteIcones.TabPages.Clear()
            .lstSpriteCaptura.Items.Clear()
            .lstTela.Items.Clear()
            .lstTelaBit14.Items.Clear()
            .cmbTelaNome.Items.Clear() : .cmbTelaNome.Text = ""
            .cmbIntycolorTelaNome.Items.Clear() : .cmbIntycolorTelaNome.Text = ""
            .picTela.Image = Nothing
            .btnCodigoSpriteLista.DropDownItems.Clear()
            For Each Log As Object In {.txtCodigoLogBasic, .txtCodigoLogAS1600, .txtCodigoLogLST, .txtCodigoLogCFG, .txtCodigoLogPath, .txtTilesLog1, .txtTilesLog2}
                Log.Text = ""
            Next
            .tabTilesLog1.BackColor = Color.Transparent
            .Text = "IntelliTool"
            ' The form Tag is the project path that SalvaProjeto reuses. Clearing it makes the
            ' next project save ask for a file name.
            .Tag = ""
            .btnMenuAbrir.Tag = ""
            SpriteAlterado = False
            ' These are the same disable states as at startup except 6, the library Ok/Cancel,
            ' which is left as it is.
            For Each Estado As Integer In {0, 2, 4, 10, 13, 14}
                DesHabBotoes(Estado)
            Next
        End With
    End Sub

    ''' <summary>
    ''' DoubleClick of the sprite icons: opens the clicked sprite (SpriteIconeClicou_DoubleClick).
    ''' </summary>
    Public Sub SpriteIcone_DoubleClick(sender As Object, e As EventArgs)
        ' When e is not MouseEventArgs, TryCast passes Nothing to the handler instead of throwing.
        SpriteIconeClicou_DoubleClick(sender, TryCast(e, MouseEventArgs))
    End Sub

    '=================================================================================================================
    '= Parâmetros
    '=================================================================================================================
    ''' <summary>
    ''' Parm 1 stores the per-file option buttons in the code tab's Tag; Parm 2 puts them back.
    ''' Fields 0-8 are read by Testar and BurgerTesta.
    ''' </summary>
    Public Sub AtualizaParmsProjeto(ByVal Parm As Integer)
        Dim Campos() As String
        Dim Padrao() As String = Split(ParmsProjetoPadrao, ";")
        With frmPrincipal
            ' Without a selected tab there is no Tag to read or write.
            If .tabCodigo.SelectedIndex = -1 Then Exit Sub
            Dim Opcoes() As Object = {.btnCodigoParmBasicJlp, .btnCodigoParmBasicCc3, .btnCodigoParmBasicParmsTxt, .btnCodigoParmBasicTituloTxt,
                .btnCodigoParmJzVoice, .btnCodigoParmJzEcs, .btnCodigoParmJzSom, .btnCodigoParmJzKeyhackTxt, .btnCodigoParmJzParmsTxt,
                .btnTelaParmIntycolorAsm, .btnTelaParmIntycolorBas, .btnTelaParmIntycolorBitmap, .btnTelaParmIntycolorPrint,
                .btnTelaParmIntycolorStub, .btnTelaParmIntycolorFlipX, .btnTelaParmIntycolorFlipY, .btnTelaParmIntycolorReport,
                .btnTelaParmIntycolorOffsetTxt, .btnTelaParmIntycolorParmsTxt, .btnTelaParmIntycolorOffset, .btnTelaParmIntycolorParms,
                .btnCodigoParmBasicParms, .btnCodigoParmBasicTitulo, .btnCodigoParmJzKeyhack, .btnCodigoParmJzParms,
                .btnTelaParmBit14, .btnTelaParmBit15}
            If Parm = 1 Then
                ' There is one field per control, in array order. This position is the only link
                ' between a control and its field in the Tag.
                ReDim Campos(UBound(Opcoes))
                For i = 0 To UBound(Opcoes)
                    ' Text boxes lose any ";" so user text cannot split into extra fields and
                    ' shift the rest. Buttons store "1" or "0".
                    If TypeOf Opcoes(i) Is ToolStripTextBox Then Campos(i) = Replace(Opcoes(i).Text, ";", "") Else Campos(i) = IIf(Opcoes(i).Checked, "1", "0")
                Next
                ' Saving options marks the project as changed, since the Tag is written into the
                ' project file.
                .tabCodigo.SelectedTab.Tag = Join(Campos, ";")
                AtualizaStatusProjeto()
            Else
                ' Tags of older projects are shorter: the missing fields take the defaults.
                Campos = Split(.tabCodigo.SelectedTab.Tag, ";")
                For i = 0 To UBound(Opcoes)
                    Dim Valor As String = ""
                    ' A field missing from the Tag falls back to the default. A field beyond both
                    ' stays "", giving an empty text box or an unchecked button.
                    If i <= UBound(Campos) Then Valor = Campos(i) Else If i <= UBound(Padrao) Then Valor = Padrao(i)
                    If TypeOf Opcoes(i) Is ToolStripTextBox Then Opcoes(i).Text = Valor Else Opcoes(i).Checked = (Valor = "1")
                Next
                ' Each text box is editable only while its matching button is checked.
                .btnCodigoParmBasicParmsTxt.Enabled = .btnCodigoParmBasicParms.Checked
                .btnCodigoParmBasicTituloTxt.Enabled = .btnCodigoParmBasicTitulo.Checked
                .btnCodigoParmJzKeyhackTxt.Enabled = .btnCodigoParmJzKeyhack.Checked
                .btnCodigoParmJzParmsTxt.Enabled = .btnCodigoParmJzParms.Checked
                .btnTelaParmIntycolorOffsetTxt.Enabled = .btnTelaParmIntycolorOffset.Checked
                .btnTelaParmIntycolorParmsTxt.Enabled = .btnTelaParmIntycolorParms.Checked
                ' AbaAtiva records which tab's options are now shown in the buttons.
                AbaAtiva = .tabCodigo.SelectedIndex
            End If
        End With
    End Sub

    ''' <summary>
    ''' frmConfig's choices into lstParms items 0-3 (the inverse of frmConfig_Load), saved in
    ''' IntelliTool.001 and applied to the open editors.
    ''' </summary>
    Public Sub AtualizaParmsConfig(ByVal Parm As Integer)
        Dim Texto As String
        Dim NroArq As Integer
        With frmConfig
            ' Marcado checks radio buttons named Nome0 to Nome(Qtde-1) anywhere on frmConfig and
            ' returns the index of the checked one, or 0 if none is. For example, rdbIdioma2
            ' checked gives 2.
            Dim Marcado = Function(Nome As String, Qtde As Integer)
                              For i = 0 To Qtde - 1
                                  If CType(.Controls.Find(Nome & i, True)(0), RadioButton).Checked Then Return i
                              Next
                              Return 0
                          End Function
            Dim Opcao = Function(Caixa As CheckBox) IIf(Caixa.Checked, "1", "0")
            ' The language index must stay a single digit: AtualizaRotulos and MensagemBusca read
            ' it with Right(…, 1).
            frmPrincipal.lstParms.Items(0) = "Idioma;" & Marcado("rdbIdioma", 6)
            frmPrincipal.lstParms.Items(1) = "Geral;" & Opcao(.chkOpcoes0) & ";" & Opcao(.chkOpcoes1) & ";" & Opcao(.chkOpcoes2) & ";" & Opcao(.chkOpcoes2a) & ";" & Opcao(.chkOpcoes7) & ";" & Opcao(.chkOpcoes3) & ";" & Opcao(.chkOpcoes4) & ";" & Opcao(.chkOpcoes5) & ";" & Opcao(.chkOpcoes6)
            ' Field 1 is "0" for rdbCor1 and "1" otherwise. Fields 2-7 then hold picCorA1-A6 and
            ' fields 8-13 hold picCorB1-B6, as Win32 colour values.
            Texto = "Cores;" & IIf(.rdbCor1.Checked, "0", "1")
            For Each Cor As PictureBox In {.picCorA1, .picCorA2, .picCorA3, .picCorA4, .picCorA5, .picCorA6, .picCorB1, .picCorB2, .picCorB3, .picCorB4, .picCorB5, .picCorB6}
                Texto &= ";" & ColorTranslator.ToWin32(Cor.BackColor)
            Next
            frmPrincipal.lstParms.Items(2) = Texto
            ' The jzIntv line is fields of radio indexes, the fullscreen flag and the palette
            ' text, in this fixed order.
            frmPrincipal.lstParms.Items(3) = "jzIntv;" & Marcado("rdbJzIntvRes", 8) & ";" & Opcao(.chkJzIntvFullscreen) & ";" & Marcado("rdbJzIntvCache", 4) & ";" & Marcado("rdbJzIntvModo", 2) & ";" & Marcado("rdbJzIntvPaleta", 4) & ";" & .txtJzIntvPaleta3.Text
        End With

        NroArq = FreeFile()
        ' Output mode rewrites the whole file from every lstParms item, including items this form
        ' does not edit.
        FileOpen(NroArq, CaminhoAppData & "IntelliTool.001", OpenMode.Output)
        For i = 0 To frmPrincipal.lstParms.Items.Count - 1
            PrintLine(NroArq, frmPrincipal.lstParms.Items(i))
        Next
        FileClose(NroArq)

        AtualizaOpcoes("")
        ' Styles are rebuilt first, then each open editor gets its background and recolouring
        ' using the type digit of its own Tag.
        AtualizaTxtCores(Nothing, 0)
        For Each Pag As TabPage In frmPrincipal.tabCodigo.TabPages
            AtualizaTxtCores(Pag.Controls(0), Val(Left(Pag.Controls(0).Tag, 1)))
        Next
    End Sub

    ''' <summary>
    ''' Captions and tooltips of a form in the chosen language: IntelliTool.002 lines
    ''' "NumForm.Control;EN;PT;ES;FR;IT;DE" set Text, "NumForm.Control.ToolTipText;…" the tooltip.
    ''' </summary>
    Public Sub AtualizaRotulos(ByVal Form As Form, ByVal NumForm As Integer)
        ' The column comes from the last character of item 0. For example, "Idioma;2" gives 2, and
        ' the text is read from field 3 because field 0 is the key.
        Dim Coluna As Integer = Val(Right(frmPrincipal.lstParms.Items(0), 1))
        Dim Campos(), Chave() As String
        Dim Controle As Object
        For Each Linha As String In frmPrincipal.lstMsgs.Items
            ' Only lines keyed to this form number are used. For example, NumForm 1 matches
            ' "1.btnX;…" but not "11.btnX;…".
            If Linha.StartsWith(NumForm & ".") Then
                Campos = Split(Linha, ";")
                Chave = Split(Campos(0), ".")
                ' When the second key part is the form's own name, the caption goes to the form
                ' itself.
                If Chave(1) = Form.Name Then
                    Controle = Form
                Else
                    ' Other names are looked up as a form property of that name, public or not. An
                    ' unknown name yields Nothing through ?. and the line is skipped.
                    Controle = Form.GetType().GetProperty(Chave(1), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)?.GetValue(Form)
                End If
                ' Lines without a field for the chosen language are skipped, so a short line
                ' leaves the designer text.
                If Controle IsNot Nothing And UBound(Campos) > Coluna Then
                    ' A third key part sends the text to ToolTipText. Otherwise Text is set.
                    If UBound(Chave) > 1 Then Controle.ToolTipText = Campos(Coluna + 1) Else Controle.Text = Campos(Coluna + 1)
                End If
            End If
        Next
        ' On the main form, the sprite buttons are refreshed after relabelling.
        If NumForm = 1 Then SpriteAtualizaBotoes(0)
    End Sub

    '=================================================================================================================
    '= Cores e autocompletar do editor
    '=================================================================================================================
    ''' <summary>
    ''' Syntax colours of an editor, IntyBASIC (Tipo 0) or assembly (1), from lstParms item 2.
    ''' Caixa = Nothing only rebuilds the styles from the settings.
    ''' </summary>
    Public Sub AtualizaTxtCores(ByVal Caixa As Object, ByVal Tipo As Integer)
        ' Item 2 is "Cores;scheme;12 colours" as written by AtualizaParmsConfig.
        Dim Cores() As String = Split(frmPrincipal.lstParms.Items(2), ";")
        ' Scheme "0" reads the A colours starting at field 2, and anything else reads the B
        ' colours starting at field 8.
        Dim Base As Integer = IIf(Cores(1) = "0", 2, 8)
        ' Cor(i) reads field Base + i. For example, with Base 8, Cor(3) is field 11, the picCorB4
        ' colour. The brushes are created new on every rebuild.
        Dim Cor = Function(i As Integer) New SolidBrush(ColorTranslator.FromWin32(Val(Cores(Base + i))))

        If Caixa Is Nothing Then
            ' Field order: selection, text, number, keyword, comment, highlight.
            EstiloTxt(0) = New TextStyle(Cor(1), Nothing, FontStyle.Regular)
            ' EstiloTxt(0) to (3) must be rebuilt together, because TxtCores_TextChanged clears
            ' and applies all four.
            EstiloTxt(1) = New TextStyle(Cor(2), Nothing, FontStyle.Regular)
            EstiloTxt(2) = New TextStyle(Cor(3), Nothing, FontStyle.Bold)
            EstiloTxt(3) = New TextStyle(Cor(4), Nothing, FontStyle.Italic)
            ' The highlight colour is a background brush, with the text colour left unchanged.
            EstiloCorSelect = New TextStyle(Nothing, Cor(5), FontStyle.Regular)
            Dim Mnemonicos As String = "MVI|MVII|MVO|MVOI|MOVR|ADD|ADDI|ADDR|ADCR|SUB|SUBI|SUBR|CMP|CMPI|CMPR|AND|ANDI|ANDR|XOR|XORI|XORR|INCR|DECR|COMR|NEGR|CLRR|TSTR|JSR|JSRD|JSRE|J|JD|JE|JR|B|BC|BNC|BEQ|BNEQ|BMI|BPL|BOV|BNOV|BLT|BGE|BLE|BGT|BUSC|BESC|NOP|SDBD|EIS|DIS|SWAP|SLL|SLLC|SLR|SAR|SARC|RLC|RRC|PSHR|PULR|GSWD|RSWD|HLT|TCI|CLRC|SETC|ORG|ROMW|DECLE|BIDECLE|WORD|BYTE|EQU|SET|MACRO|ENDM|IF|ELSE|ENDI|PROC|ENDP|INCLUDE|RMB|STRING"
            ' Each keyword is trimmed, internal spaces become \s+ and dots are escaped. For
            ' example, "A B" matches "A", any run of whitespace, then "B".
            Dim Palavras As String = Join((From p In ACkeywords Select Trim(p).Replace(" ", "\s+").Replace(".", "\.")).ToArray, "|")
            ' The column order is quoted strings, numbers, keywords, then comments. Numbers are
            ' decimal, $hex or %binary not preceded by a word character or $%#. BASIC comments
            ' start at ' or REM, and assembly comments at ";".
            PadraoTxt = {{"""[^""\r\n]*""?", "(?<![\w$%#])(\d+|\$[0-9A-Fa-f]+|%[01]+)\b", "(?i)\b(" & Palavras & "|IF|THEN|ELSE|ELSEIF|END|FOR|TO|STEP|NEXT|WHILE|WEND|DO|LOOP|UNTIL|AND|OR|XOR|NOT|PROCEDURE|MODE|POKE|PEEK|CONT|CONT1|CONT2|USR|VARPTR|FAST|AT|COLOR|SGN|ABS|LEN|ASM)\b", "('|(?i)\bREM\b)[^\r\n]*"},
                         {"""[^""\r\n]*""?", "(?<![\w$%#])(\d+|\$[0-9A-Fa-f]+|%[01]+)\b", "(?i)\b(" & Mnemonicos & ")\b", ";[^\r\n]*"}}
            ' With no editor given, the work ends once styles and patterns are ready.
            Exit Sub
        End If

        ' Scheme "0" is a white background with black text. The other scheme is dark grey with
        ' light text.
        If Cores(1) = "0" Then
            Caixa.BackColor = Color.White : Caixa.ForeColor = Color.Black
        Else
            Caixa.BackColor = Color.FromArgb(30, 30, 30) : Caixa.ForeColor = Color.Gainsboro
        End If
        ' One handler per editor keeps the colours as the text changes.
        RemoveHandler CType(Caixa, FastColoredTextBox).TextChanged, AddressOf TxtCores_TextChanged
        AddHandler CType(Caixa, FastColoredTextBox).TextChanged, AddressOf TxtCores_TextChanged
        ' The existing text is coloured now rather than on the next edit.
        TxtCores_TextChanged(Caixa, EventArgs.Empty)
    End Sub

    Private Sub TxtCores_TextChanged(sender As Object, e As EventArgs)
        ' The Tag type digit picks the pattern row: 0 for IntyBASIC, 1 for assembly.
        Dim Tipo As Integer = Val(Left(sender.Tag, 1))
        ' The whole text, so lines scrolled into view later are coloured too.
        Dim Tudo As New Range(sender, Place.Empty, New Place(Len(sender.Lines(sender.LinesCount - 1)), sender.LinesCount - 1))
        ' Clearing first removes colours from text that no longer matches after an edit.
        Tudo.ClearStyle(EstiloTxt)
        ' Styles are applied in index order 0 to 3, each with the pattern in the same column.
        For i = 0 To 3
            For Each Trecho As Range In Tudo.GetRanges(PadraoTxt(Tipo, i))
                Trecho.SetStyle(EstiloTxt(i))
            Next
        Next
    End Sub

    ''' <summary>
    ''' The autocomplete menu of an editor (option "Autocompletar Comandos"), TAB use from lstParms
    ''' item 1 field 4.
    ''' </summary>
    Public Sub CriaAutoComplete(ByVal Caixa As FastColoredTextBox)
        Dim Itens As New List(Of AutocompleteItem)
        ' The shared ACpopupMenu is replaced on each call and is tied to the editor passed in.
        ACpopupMenu = New AutocompleteMenu(Caixa)
        ' Field 4 of the "Geral" line comes from chkOpcoes2a in AtualizaParmsConfig.
        ACpopupMenu.AllowTabKey = (Split(frmPrincipal.lstParms.Items(1), ";")(4) = "1")
        For Each Item As String In ACsnippets
            Itens.Add(New SnippetAutocompleteItem(Item))
        Next
        For Each Item As String In ACdeclarationSnippets
            Itens.Add(New AutoCompleteDeclarationSnippet(Item))
        Next
        For Each Item As String In ACkeywords
            Itens.Add(New AutocompleteItem(Item))
        Next
        ' These two items come after the word lists, so they are part of every menu.
        Itens.Add(New AutoCompleteInsertSpaceSnippet())
        Itens.Add(New AutoCompleteInsertEnterSnippet())
        ACpopupMenu.Items.SetAutocompleteItems(Itens)
    End Sub

    '=================================================================================================================
    '= Habilita/desabilita grupos de botões
    '=================================================================================================================
    Public Sub DesHabBotoes(ByVal Estado As Integer)
        Dim Grupo() As Object
        ' Odd states enable their group and even states disable it, unless a case below sets Liga
        ' itself.
        Dim Liga As Boolean = (Estado Mod 2 = 1)
        With frmPrincipal
            Select Case Estado
                Case 0, 1 ' sprite tabs
                    Grupo = {.btnSpriteAbaExcluir, .btnSpriteAbaExcluirTudo, .btnSpriteInclui, .btnSpriteExcluiTudo, .btnTelaNomeIncluir, .rdbSpriteAnima}
                    ' State 0 also disables the library import and export buttons.
                    If Estado = 0 Then .btnSpriteLibImportar.Enabled = False : .btnSpriteLibExportar.Enabled = False
                Case 2, 3 ' icon selected
                    Grupo = {.btnSpriteExclui, .btnSpriteDuplica, .btnSpriteSubir, .btnSpriteDescer, .btnSpriteMover, .btnSpriteLibImportar}
                    ' Enabling icon actions also calls SpriteIconeAbaListaMover.
                    If Estado = 3 Then SpriteIconeAbaListaMover()
                Case 4, 5 ' sprite edit (Ok/Cancel enabled means editing)
                    Grupo = {.btnSpriteAlteraOk, .btnSpriteAlteraCancel, .btnSprite8x8, .btnSprite8x16, .btnSpriteLimpar, .btnSpriteFlipH, .btnSpriteFlipV, .btnSpriteGirar,
                             .btnSpriteEsquerda, .btnSpriteDireita, .btnSpriteCima, .btnSpriteBaixo, .btnSpriteMultiplo, .txtSpriteMultiplo, .txtSpriteConst, .chkSpriteCorTodos, .btnSpriteSobreposicao}
                    ' The overlay picks icons only while a sprite is open (unchecking it locks the icon tabs).
                    If Estado = 4 Then SpriteDesenha(0, 2) : .btnSpriteSobreposicao.Checked = False
                Case 6, 7, 8 ' sprite library: browse (6), or rename (7) / delete (8) until Ok or Cancelar
                    ' State 6 disables Ok/Cancel. States 7 and 8 enable them and lock the library
                    ' list until one is pressed.
                    Liga = (Estado > 6)
                    Grupo = {.btnSpriteLibOk, .btnSpriteLibCancelar}
                    ' The icon name box is editable only while renaming.
                    .txtSpriteLibIcone.ReadOnly = (Estado <> 7)
                    .btnSpriteLibLibs.Enabled = Not Liga
                    .btnSpriteLibRenomear.Enabled = False : .btnSpriteLibExcluir.Enabled = False : .btnSpriteLibExportar.Enabled = False
                    If Liga Then .btnSpriteLibImportar.Enabled = False
                    If Estado = 7 Then .txtSpriteLibIcone.Focus()
                Case 9, 10 ' code tabs (9 = a tab exists)
                    Liga = (Estado = 9)
                    Grupo = {.btnCodigoSalvar, .btnCodigoSalvarComo, .btnCodigoTestar, .btnCodigoDebug, .btnCodigoExportar, .btnCodigoBreak, .btnCodigoBreakInclui,
                             .btnCodigoBreakIncluiTudo, .btnCodigoBreakExclui, .btnCodigoBreakExcluiTudo, .txtCodigoBreakLinha, .btnCodigoComentar, .btnCodigoIndentar,
                             .btnCodigoUndo, .btnCodigoRedo, .btnCodigoSplash, .btnCodigoAsm, .btnCodigoBas, .btnCodigoParmBasic, .btnCodigoParmJz, .btnCodigoSpriteInserir,
                             .menArqSalvar, .menArqSalvarComo, .menArqFechar, .menTestar, .btnSpriteCapturar, .btnMenuSalvar, .btnMenuSalvarComo, .menArqProjetoSalvar, .menArqProjetoSalvarComo}
                    ' State 10 also disables the sprite list and the screen and Intycolor insert
                    ' buttons, which state 9 does not enable again.
                    If Not Liga Then .btnCodigoSpriteLista.Enabled = False : .btnCodigoTelaInserir.Enabled = False : .btnCodigoIntycolorInserir.Enabled = False
                Case 11 ' no sprite open for editing
                    ' State 11 always disables, whatever its parity.
                    Liga = False
                    Grupo = {.txtSpriteConst}
                Case 12, 13 ' screens exist (12)
                    Liga = (Estado = 12)
                    Grupo = {.cmbTelaNome, .btnTelaNomeExcluir, .btnTelaNomeExcluirTudo, .btnTelaNomeAlterar, .btnTelaNomeDuplicar, .btnTelaEdicaoOpcoes, .btnTelaSalvarOpcoes,
                             .btnTelaIntycolor, .btnTelaParmIntycolor, .btnTelaHScroll1, .btnTelaHScroll2, .btnTelaVScroll1, .btnTelaVScroll2}
                Case 14 ' no library icon selected
                    Grupo = {.btnSpriteLibRenomear, .btnSpriteLibExcluir, .btnSpriteLibExportar}
                Case 16, 17 ' a tab rename or a sprite edit locks the rest (17)
                    Liga = (Estado = 16)
                    Grupo = {.btnSpriteAbaIncluir, .btnSpriteCapturar, .menBotoesSpriteLib, .menBotoesTela, .btnMenuNovo, .btnMenuAbrir, .menArqProjeto, .tabSpriteIcones}
                    If Liga Then
                        ' State 16 enables btnSpriteCapturar only when a code tab is open, so that
                        ' button is left out of the group.
                        .btnSpriteCapturar.Enabled = .tabCodigo.TabCount > 0
                        Grupo = {.btnSpriteAbaIncluir, .menBotoesSpriteLib, .menBotoesTela, .btnMenuNovo, .btnMenuAbrir, .menArqProjeto, .tabSpriteIcones}
                    End If
                Case Else
                    ' Unknown states return before Grupo is used.
                    Exit Sub
            End Select
            ' Every control in the chosen group gets the same Enabled value.
            For Each Item As Object In Grupo
                Item.Enabled = Liga
            Next
        End With
    End Sub

End Module
