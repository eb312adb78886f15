Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents menBotoesPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btnMenuAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuSalvarComo As System.Windows.Forms.ToolStripButton
    Friend WithEvents menSeparadorA1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMenuConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuSobre As System.Windows.Forms.ToolStripButton
    Friend WithEvents menMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents menArquivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents menArqSepara1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menArqSair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menTestar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menTestarNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menTestarDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesAjuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesSobre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tipPrincipal As System.Windows.Forms.ToolTip
    Friend WithEvents ilsStatus As System.Windows.Forms.ImageList
    Friend WithEvents lstParms As System.Windows.Forms.ListBox
    Friend WithEvents tabGeralCodigo As System.Windows.Forms.TabPage
    Friend WithEvents tabCodigo As IntelliTool.TabControlX
    Friend WithEvents tabGeral As System.Windows.Forms.TabControl
    Friend WithEvents lstMsgs As System.Windows.Forms.ListBox
    Friend WithEvents tabSprite As System.Windows.Forms.TabPage
    Friend WithEvents picSprite As System.Windows.Forms.PictureBox
    Friend WithEvents tabSpriteIcones As System.Windows.Forms.TabControl
    Friend WithEvents picSpriteCor As System.Windows.Forms.PictureBox
    Friend WithEvents menBotoesSprite As System.Windows.Forms.ToolStrip
    Friend WithEvents menSeparadorC1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSpriteExclui As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteDuplica As System.Windows.Forms.ToolStripButton
    Friend WithEvents menSeparadorC2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menBotoesSpriteDesenho As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSpriteLimpar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteInverterCor As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteFlipH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteFlipV As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnSpriteFlipV1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteFlipV2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteFlipV3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteEsquerda As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteDireita As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteCima As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnSpriteCima1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteCima2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteCima3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpriteBaixo As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnSpriteBaixo1 As System.Windows.Forms.ToolStripMenuItem

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        ' No art ships for the toolbar buttons: they share one blank 16x16 placeholder, framed so
        ' that the buttons can be seen.
        Dim imgVazio As System.Drawing.Image = New System.Drawing.Bitmap(16, 16)
        Using g = System.Drawing.Graphics.FromImage(imgVazio)
            g.Clear(System.Drawing.Color.White)
            g.DrawRectangle(System.Drawing.Pens.Gray, 0, 0, 15, 15)
        End Using
        Me.lblCapsLock = New System.Windows.Forms.Label()
        Me.tabGeral = New System.Windows.Forms.TabControl()
        Me.tabGeralCodigo = New System.Windows.Forms.TabPage()
        Me.txtCodigoTemp = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.splCodigo = New System.Windows.Forms.SplitContainer()
        Me.tabCodigo = New IntelliTool.TabControlX()
        Me.tabCodigoLog = New System.Windows.Forms.TabControl()
        Me.tabLogBasic = New System.Windows.Forms.TabPage()
        Me.txtCodigoLogBasic = New System.Windows.Forms.TextBox()
        Me.tabLogAS1600 = New System.Windows.Forms.TabPage()
        Me.txtCodigoLogAS1600 = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.tabLogCFG = New System.Windows.Forms.TabPage()
        Me.txtCodigoLogCFG = New System.Windows.Forms.TextBox()
        Me.tabLogLST = New System.Windows.Forms.TabPage()
        Me.txtCodigoLogLST = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.menBotoesLST = New System.Windows.Forms.ToolStrip()
        Me.btnLSTdestacar = New System.Windows.Forms.ToolStripButton()
        Me.tabLogPath = New System.Windows.Forms.TabPage()
        Me.txtCodigoLogPath = New System.Windows.Forms.TextBox()
        Me.menBotoesCodigo = New System.Windows.Forms.ToolStrip()
        Me.btnCodigoNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoSalvarComo = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoExportar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorB1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoBas = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoAsm = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoComentar = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoIndentar = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoRedo = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorB2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoBreak = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCodigoBreakInclui = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoBreakIncluiTudo = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoBreakExclui = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoBreakExcluiTudo = New System.Windows.Forms.ToolStripButton()
        Me.txtCodigoBreakLinha = New System.Windows.Forms.ToolStripTextBox()
        Me.menSeparadorB3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoSpriteLista = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCodigoSpriteInserir = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoTelaInserir = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTelaInserirAtualizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaInserirNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoIntycolorInserir = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoSplash = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorB4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoParmBasic = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCodigoParmBasicJlp = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmBasicCc3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmBasicParms = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmBasicParmsTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCodigoParmBasicTitulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmBasicTituloTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCodigoParmJz = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnCodigoParmJzVoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmJzEcs = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmJzSom = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmJzKeyhack = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmJzKeyhackTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCodigoParmJzParms = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCodigoParmJzParmsTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.menSeparadorB5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoTestar = New System.Windows.Forms.ToolStripButton()
        Me.btnCodigoDebug = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorB6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCodigoLog = New System.Windows.Forms.ToolStripButton()
        Me.tabSprite = New System.Windows.Forms.TabPage()
        Me.tabSpriteTela = New System.Windows.Forms.TabControl()
        Me.tabSpriteTela1 = New System.Windows.Forms.TabPage()
        Me.picSprite = New System.Windows.Forms.PictureBox()
        Me.picSpriteSobreposicao = New System.Windows.Forms.PictureBox()
        Me.picSpriteHScroll = New System.Windows.Forms.HScrollBar()
        Me.menBotoesSpriteDesenho = New System.Windows.Forms.ToolStrip()
        Me.btnSpriteAlteraOk = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteAlteraCancel = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorD1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSprite8x8 = New System.Windows.Forms.ToolStripButton()
        Me.btnSprite8x16 = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorD2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteLimpar = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteInverterCor = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteFlipH = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteFlipV = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteFlipV1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteFlipV2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteFlipV3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteGirar = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteGirar1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteGirar2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteGirar3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteEsquerda = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteDireita = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteCima = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteCima1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteCima2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteCima3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteBaixo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteBaixo1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteBaixo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteBaixo3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menSeparadorD3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteMultiplo = New System.Windows.Forms.ToolStripButton()
        Me.txtSpriteMultiplo = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSpriteSobreposicao = New System.Windows.Forms.ToolStripButton()
        Me.tabSpriteTela2 = New System.Windows.Forms.TabPage()
        Me.pnlSpriteLibIcone = New System.Windows.Forms.Panel()
        Me.picSpriteLibIcone = New System.Windows.Forms.PictureBox()
        Me.menBotoesSpriteLib = New System.Windows.Forms.ToolStrip()
        Me.btnSpriteLibOk = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteLibCancelar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorE1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteLibExportar = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteLibImportar = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteLibRenomear = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteLibExcluir = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorE2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteLibLibs = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteLibLibsNova = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSpriteLibLibsSepara = New System.Windows.Forms.ToolStripSeparator()
        Me.menSeparadorE3 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSpriteLibIcone = New System.Windows.Forms.ToolStripTextBox()
        Me.tabSpriteTela3 = New System.Windows.Forms.TabPage()
        Me.picTelaBit14 = New System.Windows.Forms.PictureBox()
        Me.chkTelaEdicaoBit14Cor1 = New System.Windows.Forms.CheckBox()
        Me.chkTelaEdicaoBit14Cor2 = New System.Windows.Forms.CheckBox()
        Me.pnlTelaStatus = New System.Windows.Forms.Panel()
        Me.lblTelaStatus1 = New System.Windows.Forms.Label()
        Me.lblTelaStatus0a = New System.Windows.Forms.Label()
        Me.lblTelaStatus2 = New System.Windows.Forms.Label()
        Me.lblTelaStatus0b = New System.Windows.Forms.Label()
        Me.lblTelaStatus3 = New System.Windows.Forms.Label()
        Me.lblTelaStatus0c = New System.Windows.Forms.Label()
        Me.lblTelaStatus4 = New System.Windows.Forms.Label()
        Me.lblTelaStatus5 = New System.Windows.Forms.Label()
        Me.btnTelaVScroll2 = New System.Windows.Forms.Button()
        Me.btnTelaVScroll1 = New System.Windows.Forms.Button()
        Me.btnTelaHScroll2 = New System.Windows.Forms.Button()
        Me.btnTelaHScroll1 = New System.Windows.Forms.Button()
        Me.picTelaVScroll = New System.Windows.Forms.VScrollBar()
        Me.picTelaHScroll = New System.Windows.Forms.HScrollBar()
        Me.picTela = New System.Windows.Forms.PictureBox()
        Me.picTelaGrade = New System.Windows.Forms.PictureBox()
        Me.menBotoesTela = New System.Windows.Forms.ToolStrip()
        Me.btnTelaEdicaoGrade = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorF1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTelaNome = New System.Windows.Forms.ToolStripComboBox()
        Me.btnTelaNomeOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTelaNomeIncluir = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaNomeAlterar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaNomeDuplicar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaNomeExcluir = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaNomeExcluirTudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaSalvarOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTelaSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaSalvarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaSalvarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.menSeparadorF2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTelaEdicaoOpcoes = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTelaEdicaoLimpar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoRecortar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoFlipX = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoFlipY = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoTrocarCor = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTelaEdicaoBit14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit14Marcar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit14MarcarSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit14Limpar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit15Marcar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit15MarcarSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaEdicaoBit15Limpar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaIntycolor = New System.Windows.Forms.ToolStripButton()
        Me.btnTelaParmIntycolor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnTelaParmIntycolorAsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorBas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorBitmap = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorStub = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorParms = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorParmsTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnTelaParmIntycolorOffset = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorOffsetTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnTelaParmIntycolorFlipX = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorFlipY = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmIntycolorReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTelaParmBit14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTelaParmBit15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabTilesLog = New System.Windows.Forms.TabControl()
        Me.tabTilesLog1 = New System.Windows.Forms.TabPage()
        Me.txtTilesLog1 = New System.Windows.Forms.TextBox()
        Me.tabTilesLog2 = New System.Windows.Forms.TabPage()
        Me.txtTilesLog2 = New System.Windows.Forms.TextBox()
        Me.tabTilesLog3 = New System.Windows.Forms.TabPage()
        Me.picTelaPreview = New System.Windows.Forms.PictureBox()
        Me.tabTilesLog4 = New System.Windows.Forms.TabPage()
        Me.picTelaReport = New System.Windows.Forms.PictureBox()
        Me.grpSpriteAnima = New System.Windows.Forms.GroupBox()
        Me.trkSpriteAnima = New System.Windows.Forms.TrackBar()
        Me.rdbSpriteAnima = New System.Windows.Forms.RadioButton()
        Me.picSpriteAnima = New System.Windows.Forms.PictureBox()
        Me.chkSpriteCorTodos = New System.Windows.Forms.CheckBox()
        Me.picSpriteCorSwap = New System.Windows.Forms.PictureBox()
        Me.picSpriteCor2b = New System.Windows.Forms.PictureBox()
        Me.picSpriteCor2a = New System.Windows.Forms.PictureBox()
        Me.picSpriteCor = New System.Windows.Forms.PictureBox()
        Me.tabSpriteIcones = New System.Windows.Forms.TabControl()
        Me.menBotoesSprite = New System.Windows.Forms.ToolStrip()
        Me.btnSpriteCapturar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorC1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteAbaIncluir = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteAbaExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteAbaExcluirTudo = New System.Windows.Forms.ToolStripButton()
        Me.txtSpriteAbaNome = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSpriteAbaNomeOk = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteAbaNomeCancel = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorC2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpriteInclui = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteExclui = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteExcluiTudo = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteDuplica = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteMover = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnSpriteSubir = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteDescer = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorC3 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSpriteConst = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tabAcessorios = New System.Windows.Forms.TabPage()
        Me.tabAcessoriosProgs = New System.Windows.Forms.TabControl()
        Me.tabAcessoriosProgs0 = New System.Windows.Forms.TabPage()
        Me.tabIntycolorLog = New System.Windows.Forms.TabControl()
        Me.tabIntycolorLog1 = New System.Windows.Forms.TabPage()
        Me.txtIntycolorLog1 = New System.Windows.Forms.TextBox()
        Me.tabIntycolorLog2 = New System.Windows.Forms.TabPage()
        Me.txtIntycolorLog2 = New System.Windows.Forms.TextBox()
        Me.tabIntycolorLog3 = New System.Windows.Forms.TabPage()
        Me.picIntycolorPreview = New System.Windows.Forms.PictureBox()
        Me.tabIntycolorLog4 = New System.Windows.Forms.TabPage()
        Me.picIntycolorReport = New System.Windows.Forms.PictureBox()
        Me.picIntycolorBmp = New System.Windows.Forms.PictureBox()
        Me.picIntycolorBmpGrade = New System.Windows.Forms.PictureBox()
        Me.menBotoesAcessoriosIntycolor = New System.Windows.Forms.ToolStrip()
        Me.btnIntycolorAbrir = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorI1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIntycolorIntycolor = New System.Windows.Forms.ToolStripButton()
        Me.btnIntycolorParms = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnIntycolorParmsAsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsBas = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsBitmap = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsStub = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsParms = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsParmsTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnIntycolorParmsOffset = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsOffsetTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.btnIntycolorParmsFlipX = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsFlipY = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorParmsReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIntycolorLimpar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorI2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbIntycolorTelaNome = New System.Windows.Forms.ToolStripComboBox()
        Me.menSeparadorI3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIntycolorIntycolorGrade = New System.Windows.Forms.ToolStripButton()
        Me.tabAcessoriosProgs1 = New System.Windows.Forms.TabPage()
        Me.tabBin2RomLog = New System.Windows.Forms.TabControl()
        Me.tabBin2RomLog1 = New System.Windows.Forms.TabPage()
        Me.txtBin2RomLog = New System.Windows.Forms.TextBox()
        Me.txtBin2RomSaida = New System.Windows.Forms.TextBox()
        Me.lblBin2RomSaida = New System.Windows.Forms.Label()
        Me.txtBin2RomEntrada = New System.Windows.Forms.TextBox()
        Me.lblBin2RomEntrada = New System.Windows.Forms.Label()
        Me.menBotoesAcessoriosBin2Rom = New System.Windows.Forms.ToolStrip()
        Me.btnBin2RomAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnBin2RomSalvar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorM1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbBin2RomSoft = New System.Windows.Forms.ToolStripComboBox()
        Me.tabAcessoriosProgs2 = New System.Windows.Forms.TabPage()
        Me.tabBurgerLog = New System.Windows.Forms.TabControl()
        Me.tabBurgerLog1 = New System.Windows.Forms.TabPage()
        Me.txtBurgerLog = New System.Windows.Forms.TextBox()
        Me.picTelaBurgerNojento4 = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerNojento3 = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerNojento2 = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerNojento1 = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerCucaBackup = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerIcones = New System.Windows.Forms.PictureBox()
        Me.picTelaBurger = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerCuca = New System.Windows.Forms.PictureBox()
        Me.picTelaBurgerGrade = New System.Windows.Forms.PictureBox()
        Me.menBotoesAcessoriosBurger = New System.Windows.Forms.ToolStrip()
        Me.btnBurgerNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerPadrao = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerSalvarComo = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorH1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtTelaBurgerArquivo = New System.Windows.Forms.ToolStripTextBox()
        Me.menSeparadorH2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbTelaBurgerNome = New System.Windows.Forms.ToolStripComboBox()
        Me.btnBurgerTelaAtalho = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnBurgerTelaAtalho1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerTelaAtalho7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBurgerGrade = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorH3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBurgerLimpar = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerLimparTudo = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorH4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBurgerTestar = New System.Windows.Forms.ToolStripButton()
        Me.btnBurgerExportar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorH5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBurgerExtrair = New System.Windows.Forms.ToolStripButton()
        Me.tabAcessoriosProgs3 = New System.Windows.Forms.TabPage()
        Me.grpJzIntvParmsAdc = New System.Windows.Forms.GroupBox()
        Me.txtJzIntvParmsAdc = New System.Windows.Forms.TextBox()
        Me.grpJzIntvAcessorios = New System.Windows.Forms.GroupBox()
        Me.chkJzIntvKbdHack = New System.Windows.Forms.CheckBox()
        Me.chkJzIntvECS = New System.Windows.Forms.CheckBox()
        Me.chkJzIntvVoice = New System.Windows.Forms.CheckBox()
        Me.chkJzIntvSom = New System.Windows.Forms.CheckBox()
        Me.grpJzIntvModo = New System.Windows.Forms.GroupBox()
        Me.rdbJzIntvModo0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvModo1 = New System.Windows.Forms.RadioButton()
        Me.grpJzIntvPaleta = New System.Windows.Forms.GroupBox()
        Me.btnJzIntvPaleta3 = New System.Windows.Forms.Button()
        Me.txtJzIntvPaleta3 = New System.Windows.Forms.TextBox()
        Me.rdbJzIntvPaleta3 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta2 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta1 = New System.Windows.Forms.RadioButton()
        Me.grpJzIntvCache = New System.Windows.Forms.GroupBox()
        Me.rdbJzIntvCache3 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvCache0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvCache2 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvCache1 = New System.Windows.Forms.RadioButton()
        Me.grpJzIntvRes = New System.Windows.Forms.GroupBox()
        Me.rdbJzIntvRes7 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes6 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes5 = New System.Windows.Forms.RadioButton()
        Me.chkJzIntvFullscreen = New System.Windows.Forms.CheckBox()
        Me.rdbJzIntvRes4 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes1 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes3 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvRes2 = New System.Windows.Forms.RadioButton()
        Me.menBotoesAcessoriosJzIntv = New System.Windows.Forms.ToolStrip()
        Me.btnJzIntvAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnJzIntvLimpar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorJ1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnJzIntvTestar = New System.Windows.Forms.ToolStripButton()
        Me.btnJzIntvDebug = New System.Windows.Forms.ToolStripButton()
        Me.lblJzIntvTestar = New System.Windows.Forms.ToolStripLabel()
        Me.menBotoesPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btnMenuNovo = New System.Windows.Forms.ToolStripButton()
        Me.btnMenuAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btnMenuSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnMenuSalvarComo = New System.Windows.Forms.ToolStripButton()
        Me.menSeparadorA1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMenuConfig = New System.Windows.Forms.ToolStripButton()
        Me.btnMenuAjuda = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnMenuAjudaInToolBR = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMenuAjudaInToolEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMenuAjudaBasicEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMenuAjudaConstants = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMenuSobre = New System.Windows.Forms.ToolStripButton()
        Me.menMenu = New System.Windows.Forms.MenuStrip()
        Me.menArquivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjeto = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoSalvarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoFechar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqProjetoSeparador0 = New System.Windows.Forms.ToolStripSeparator()
        Me.menArqCodigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqSalvarComo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqFechar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menArqSeparador0 = New System.Windows.Forms.ToolStripSeparator()
        Me.menArqSepara1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menArqSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.menTestar = New System.Windows.Forms.ToolStripMenuItem()
        Me.menTestarNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.menTestarDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesAjuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesAjudaInToolBR = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesAjudaInToolEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesAjudaBasicEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesAjudaConstants = New System.Windows.Forms.ToolStripMenuItem()
        Me.menOpcoesSobre = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstParms = New System.Windows.Forms.ListBox()
        Me.lstMsgs = New System.Windows.Forms.ListBox()
        Me.lstHelp = New System.Windows.Forms.ListBox()
        Me.lstTemp = New System.Windows.Forms.ListBox()
        Me.lstSpriteCaptura = New System.Windows.Forms.ListBox()
        Me.lstSpriteCapturaTemp = New System.Windows.Forms.ListBox()
        Me.lstSpriteLibTemp = New System.Windows.Forms.ListBox()
        Me.lstTela = New System.Windows.Forms.ListBox()
        Me.lstTelaBit14 = New System.Windows.Forms.ListBox()
        Me.lstTelaBurger = New System.Windows.Forms.ListBox()
        Me.lstTelaBurgerSpriteLibTemp = New System.Windows.Forms.ListBox()
        Me.tipPrincipal = New System.Windows.Forms.ToolTip(Me.components)
        Me.ilsStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.tmrAnima = New System.Windows.Forms.Timer(Me.components)
        Me.tabGeral.SuspendLayout()
        Me.tabGeralCodigo.SuspendLayout()
        CType(Me.splCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCodigo.Panel1.SuspendLayout()
        Me.splCodigo.Panel2.SuspendLayout()
        Me.splCodigo.SuspendLayout()
        Me.tabCodigoLog.SuspendLayout()
        Me.tabLogBasic.SuspendLayout()
        Me.tabLogAS1600.SuspendLayout()
        Me.tabLogCFG.SuspendLayout()
        Me.tabLogLST.SuspendLayout()
        Me.menBotoesLST.SuspendLayout()
        Me.tabLogPath.SuspendLayout()
        Me.menBotoesCodigo.SuspendLayout()
        Me.tabSprite.SuspendLayout()
        Me.tabSpriteTela.SuspendLayout()
        Me.tabSpriteTela1.SuspendLayout()
        CType(Me.picSprite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteSobreposicao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesSpriteDesenho.SuspendLayout()
        Me.tabSpriteTela2.SuspendLayout()
        Me.pnlSpriteLibIcone.SuspendLayout()
        CType(Me.picSpriteLibIcone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesSpriteLib.SuspendLayout()
        Me.tabSpriteTela3.SuspendLayout()
        CType(Me.picTelaBit14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTelaStatus.SuspendLayout()
        Me.picTela.SuspendLayout()
        CType(Me.picTela, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesTela.SuspendLayout()
        Me.tabTilesLog.SuspendLayout()
        Me.tabTilesLog1.SuspendLayout()
        Me.tabTilesLog2.SuspendLayout()
        Me.tabTilesLog3.SuspendLayout()
        CType(Me.picTelaPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTilesLog4.SuspendLayout()
        CType(Me.picTelaReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSpriteAnima.SuspendLayout()
        CType(Me.trkSpriteAnima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteAnima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteCorSwap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteCor2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteCor2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpriteCor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesSprite.SuspendLayout()
        Me.tabAcessorios.SuspendLayout()
        Me.tabAcessoriosProgs.SuspendLayout()
        Me.tabAcessoriosProgs0.SuspendLayout()
        Me.tabIntycolorLog.SuspendLayout()
        Me.tabIntycolorLog1.SuspendLayout()
        Me.tabIntycolorLog2.SuspendLayout()
        Me.tabIntycolorLog3.SuspendLayout()
        CType(Me.picIntycolorPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIntycolorLog4.SuspendLayout()
        CType(Me.picIntycolorReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picIntycolorBmp.SuspendLayout()
        CType(Me.picIntycolorBmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIntycolorBmpGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesAcessoriosIntycolor.SuspendLayout()
        Me.tabAcessoriosProgs1.SuspendLayout()
        Me.tabBin2RomLog.SuspendLayout()
        Me.tabBin2RomLog1.SuspendLayout()
        Me.menBotoesAcessoriosBin2Rom.SuspendLayout()
        Me.tabAcessoriosProgs2.SuspendLayout()
        Me.tabBurgerLog.SuspendLayout()
        Me.tabBurgerLog1.SuspendLayout()
        CType(Me.picTelaBurgerNojento4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerNojento3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerNojento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerNojento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerCucaBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerIcones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTelaBurger.SuspendLayout()
        CType(Me.picTelaBurger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTelaBurgerCuca.SuspendLayout()
        CType(Me.picTelaBurgerCuca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelaBurgerGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menBotoesAcessoriosBurger.SuspendLayout()
        Me.tabAcessoriosProgs3.SuspendLayout()
        Me.grpJzIntvParmsAdc.SuspendLayout()
        Me.grpJzIntvAcessorios.SuspendLayout()
        Me.grpJzIntvModo.SuspendLayout()
        Me.grpJzIntvPaleta.SuspendLayout()
        Me.grpJzIntvCache.SuspendLayout()
        Me.grpJzIntvRes.SuspendLayout()
        Me.menBotoesAcessoriosJzIntv.SuspendLayout()
        Me.menBotoesPrincipal.SuspendLayout()
        Me.menMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCapsLock
        '
        Me.lblCapsLock.AutoSize = True
        Me.lblCapsLock.BackColor = System.Drawing.Color.Yellow
        Me.lblCapsLock.ForeColor = System.Drawing.Color.Red
        Me.lblCapsLock.Location = New System.Drawing.Point(937, 54)
        Me.lblCapsLock.Name = "lblCapsLock"
        Me.lblCapsLock.Size = New System.Drawing.Size(28, 15)
        Me.lblCapsLock.TabIndex = 0
        Me.lblCapsLock.Text = "CAPS"
        Me.lblCapsLock.Visible = False
        '
        'tabGeral
        '
        Me.tabGeral.Controls.Add(Me.tabGeralCodigo)
        Me.tabGeral.Controls.Add(Me.tabSprite)
        Me.tabGeral.Controls.Add(Me.tabAcessorios)
        Me.tabGeral.Location = New System.Drawing.Point(12, 52)
        Me.tabGeral.Name = "tabGeral"
        Me.tabGeral.Padding = New System.Drawing.Point(10, 5)
        Me.tabGeral.SelectedIndex = 0
        Me.tabGeral.Size = New System.Drawing.Size(979, 643)
        Me.tabGeral.TabIndex = 3
        '
        'tabGeralCodigo
        '
        Me.tabGeralCodigo.Controls.Add(Me.txtCodigoTemp)
        Me.tabGeralCodigo.Controls.Add(Me.splCodigo)
        Me.tabGeralCodigo.Controls.Add(Me.menBotoesCodigo)
        Me.tabGeralCodigo.Location = New System.Drawing.Point(4, 28)
        Me.tabGeralCodigo.Name = "tabGeralCodigo"
        Me.tabGeralCodigo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeralCodigo.Size = New System.Drawing.Size(971, 611)
        Me.tabGeralCodigo.TabIndex = 0
        Me.tabGeralCodigo.Text = "Código"
        Me.tabGeralCodigo.UseVisualStyleBackColor = True
        '
        'txtCodigoTemp
        '
        Me.txtCodigoTemp.Location = New System.Drawing.Point(8, 560)
        Me.txtCodigoTemp.Name = "txtCodigoTemp"
        Me.txtCodigoTemp.Size = New System.Drawing.Size(100, 30)
        Me.txtCodigoTemp.TabIndex = 0
        Me.txtCodigoTemp.Visible = False
        '
        'splCodigo
        '
        Me.splCodigo.Location = New System.Drawing.Point(3, 28)
        Me.splCodigo.Name = "splCodigo"
        Me.splCodigo.Panel1.Controls.Add(Me.tabCodigo)
        Me.splCodigo.Panel2.Controls.Add(Me.tabCodigoLog)
        Me.splCodigo.Size = New System.Drawing.Size(965, 580)
        Me.splCodigo.SplitterDistance = 600
        ' After SplitterDistance: Mono forgets a distance set while Panel2 is collapsed.
        Me.splCodigo.Panel2Collapsed = True
        Me.splCodigo.TabIndex = 1
        '
        'tabCodigo
        '
        Me.tabCodigo.Location = New System.Drawing.Point(3, 3)
        Me.tabCodigo.Name = "tabCodigo"
        Me.tabCodigo.Padding = New System.Drawing.Point(10, 5)
        Me.tabCodigo.Size = New System.Drawing.Size(951, 563)
        Me.tabCodigo.TabIndex = 0
        '
        'tabCodigoLog
        '
        Me.tabCodigoLog.Controls.Add(Me.tabLogBasic)
        Me.tabCodigoLog.Controls.Add(Me.tabLogAS1600)
        Me.tabCodigoLog.Controls.Add(Me.tabLogCFG)
        Me.tabCodigoLog.Controls.Add(Me.tabLogLST)
        Me.tabCodigoLog.Controls.Add(Me.tabLogPath)
        Me.tabCodigoLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCodigoLog.Location = New System.Drawing.Point(0, 0)
        Me.tabCodigoLog.Name = "tabCodigoLog"
        Me.tabCodigoLog.Padding = New System.Drawing.Point(10, 5)
        Me.tabCodigoLog.SelectedIndex = 0
        Me.tabCodigoLog.Size = New System.Drawing.Size(361, 576)
        Me.tabCodigoLog.TabIndex = 0
        '
        'tabLogBasic
        '
        Me.tabLogBasic.Controls.Add(Me.txtCodigoLogBasic)
        Me.tabLogBasic.Location = New System.Drawing.Point(4, 28)
        Me.tabLogBasic.Name = "tabLogBasic"
        Me.tabLogBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLogBasic.Size = New System.Drawing.Size(353, 544)
        Me.tabLogBasic.TabIndex = 0
        Me.tabLogBasic.Text = "Basic"
        Me.tabLogBasic.UseVisualStyleBackColor = True
        '
        'txtCodigoLogBasic
        '
        Me.txtCodigoLogBasic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigoLogBasic.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtCodigoLogBasic.Location = New System.Drawing.Point(3, 3)
        Me.txtCodigoLogBasic.Multiline = True
        Me.txtCodigoLogBasic.Name = "txtCodigoLogBasic"
        Me.txtCodigoLogBasic.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCodigoLogBasic.Size = New System.Drawing.Size(100, 100)
        Me.txtCodigoLogBasic.TabIndex = 0
        Me.txtCodigoLogBasic.WordWrap = False
        '
        'tabLogAS1600
        '
        Me.tabLogAS1600.Controls.Add(Me.txtCodigoLogAS1600)
        Me.tabLogAS1600.Location = New System.Drawing.Point(4, 28)
        Me.tabLogAS1600.Name = "tabLogAS1600"
        Me.tabLogAS1600.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLogAS1600.Size = New System.Drawing.Size(353, 544)
        Me.tabLogAS1600.TabIndex = 1
        Me.tabLogAS1600.Text = "AS1600"
        Me.tabLogAS1600.UseVisualStyleBackColor = True
        '
        'txtCodigoLogAS1600
        '
        Me.txtCodigoLogAS1600.Location = New System.Drawing.Point(3, 3)
        Me.txtCodigoLogAS1600.Name = "txtCodigoLogAS1600"
        Me.txtCodigoLogAS1600.Size = New System.Drawing.Size(347, 538)
        Me.txtCodigoLogAS1600.TabIndex = 0
        Me.txtCodigoLogAS1600.Tag = ""
        '
        'tabLogCFG
        '
        Me.tabLogCFG.Controls.Add(Me.txtCodigoLogCFG)
        Me.tabLogCFG.Location = New System.Drawing.Point(4, 28)
        Me.tabLogCFG.Name = "tabLogCFG"
        Me.tabLogCFG.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLogCFG.Size = New System.Drawing.Size(353, 544)
        Me.tabLogCFG.TabIndex = 2
        Me.tabLogCFG.Text = "Memória"
        Me.tabLogCFG.UseVisualStyleBackColor = True
        '
        'txtCodigoLogCFG
        '
        Me.txtCodigoLogCFG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigoLogCFG.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtCodigoLogCFG.Location = New System.Drawing.Point(3, 3)
        Me.txtCodigoLogCFG.Multiline = True
        Me.txtCodigoLogCFG.Name = "txtCodigoLogCFG"
        Me.txtCodigoLogCFG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCodigoLogCFG.Size = New System.Drawing.Size(100, 100)
        Me.txtCodigoLogCFG.TabIndex = 0
        Me.txtCodigoLogCFG.WordWrap = False
        '
        'tabLogLST
        '
        Me.tabLogLST.Controls.Add(Me.txtCodigoLogLST)
        Me.tabLogLST.Controls.Add(Me.menBotoesLST)
        Me.tabLogLST.Location = New System.Drawing.Point(4, 28)
        Me.tabLogLST.Name = "tabLogLST"
        Me.tabLogLST.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLogLST.Size = New System.Drawing.Size(353, 544)
        Me.tabLogLST.TabIndex = 3
        Me.tabLogLST.Text = "Listagem"
        Me.tabLogLST.UseVisualStyleBackColor = True
        '
        'txtCodigoLogLST
        '
        Me.txtCodigoLogLST.Location = New System.Drawing.Point(3, 36)
        Me.txtCodigoLogLST.Name = "txtCodigoLogLST"
        Me.txtCodigoLogLST.Size = New System.Drawing.Size(347, 505)
        Me.txtCodigoLogLST.TabIndex = 0
        '
        'menBotoesLST
        '
        Me.menBotoesLST.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesLST.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesLST.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLSTdestacar})
        Me.menBotoesLST.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesLST.Name = "menBotoesLST"
        Me.menBotoesLST.Renderer = New CustomRenderer()
        Me.menBotoesLST.Size = New System.Drawing.Size(347, 25)
        Me.menBotoesLST.TabIndex = 1
        Me.menBotoesLST.Text = "Menu"
        '
        'btnLSTdestacar
        '
        Me.btnLSTdestacar.CheckOnClick = True
        Me.btnLSTdestacar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLSTdestacar.Image = imgVazio
        Me.btnLSTdestacar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLSTdestacar.Name = "btnLSTdestacar"
        Me.btnLSTdestacar.Size = New System.Drawing.Size(23, 22)
        Me.btnLSTdestacar.Text = "Destacar"
        Me.btnLSTdestacar.ToolTipText = "Destacar o texto selecionado na listagem"
        '
        'tabLogPath
        '
        Me.tabLogPath.Controls.Add(Me.txtCodigoLogPath)
        Me.tabLogPath.Location = New System.Drawing.Point(4, 28)
        Me.tabLogPath.Name = "tabLogPath"
        Me.tabLogPath.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLogPath.Size = New System.Drawing.Size(353, 544)
        Me.tabLogPath.TabIndex = 4
        Me.tabLogPath.Text = "Comandos"
        Me.tabLogPath.UseVisualStyleBackColor = True
        '
        'txtCodigoLogPath
        '
        Me.txtCodigoLogPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigoLogPath.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtCodigoLogPath.Location = New System.Drawing.Point(3, 3)
        Me.txtCodigoLogPath.Multiline = True
        Me.txtCodigoLogPath.Name = "txtCodigoLogPath"
        Me.txtCodigoLogPath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCodigoLogPath.Size = New System.Drawing.Size(100, 100)
        Me.txtCodigoLogPath.TabIndex = 0
        Me.txtCodigoLogPath.WordWrap = False
        '
        'menBotoesCodigo
        '
        Me.menBotoesCodigo.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesCodigo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesCodigo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCodigoNovo, Me.btnCodigoAbrir, Me.btnCodigoSalvar, Me.btnCodigoSalvarComo, Me.btnCodigoExportar, Me.menSeparadorB1, Me.btnCodigoBas, Me.btnCodigoAsm, Me.btnCodigoComentar, Me.btnCodigoIndentar, Me.btnCodigoUndo, Me.btnCodigoRedo, Me.menSeparadorB2, Me.btnCodigoBreak, Me.btnCodigoBreakInclui, Me.btnCodigoBreakIncluiTudo, Me.btnCodigoBreakExclui, Me.btnCodigoBreakExcluiTudo, Me.txtCodigoBreakLinha, Me.menSeparadorB3, Me.btnCodigoSpriteLista, Me.btnCodigoSpriteInserir, Me.btnCodigoTelaInserir, Me.btnCodigoIntycolorInserir, Me.btnCodigoSplash, Me.menSeparadorB4, Me.btnCodigoParmBasic, Me.btnCodigoParmJz, Me.menSeparadorB5, Me.btnCodigoTestar, Me.btnCodigoDebug, Me.menSeparadorB6, Me.btnCodigoLog})
        Me.menBotoesCodigo.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesCodigo.Name = "menBotoesCodigo"
        Me.menBotoesCodigo.Renderer = New CustomRenderer()
        Me.menBotoesCodigo.Size = New System.Drawing.Size(965, 25)
        Me.menBotoesCodigo.TabIndex = 2
        Me.menBotoesCodigo.Text = "Menu"
        '
        'btnCodigoNovo
        '
        Me.btnCodigoNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoNovo.Image = imgVazio
        Me.btnCodigoNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoNovo.Name = "btnCodigoNovo"
        Me.btnCodigoNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoNovo.Text = "Novo"
        Me.btnCodigoNovo.ToolTipText = "Nova aba de código"
        '
        'btnCodigoAbrir
        '
        Me.btnCodigoAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoAbrir.Image = imgVazio
        Me.btnCodigoAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoAbrir.Name = "btnCodigoAbrir"
        Me.btnCodigoAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoAbrir.Text = "Abrir"
        Me.btnCodigoAbrir.ToolTipText = "Abrir um arquivo de código"
        '
        'btnCodigoSalvar
        '
        Me.btnCodigoSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoSalvar.Image = imgVazio
        Me.btnCodigoSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoSalvar.Name = "btnCodigoSalvar"
        Me.btnCodigoSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoSalvar.Text = "Salvar"
        Me.btnCodigoSalvar.ToolTipText = "Salvar o código (Ctrl+Alt+S)"
        '
        'btnCodigoSalvarComo
        '
        Me.btnCodigoSalvarComo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoSalvarComo.Image = imgVazio
        Me.btnCodigoSalvarComo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoSalvarComo.Name = "btnCodigoSalvarComo"
        Me.btnCodigoSalvarComo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoSalvarComo.Text = "Salvar como"
        '
        'btnCodigoExportar
        '
        Me.btnCodigoExportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoExportar.Image = imgVazio
        Me.btnCodigoExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoExportar.Name = "btnCodigoExportar"
        Me.btnCodigoExportar.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoExportar.Text = "Exportar"
        Me.btnCodigoExportar.ToolTipText = "Compilar e salvar a ROM (.bin e .cfg)"
        '
        'menSeparadorB1
        '
        Me.menSeparadorB1.Name = "menSeparadorB1"
        Me.menSeparadorB1.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoBas
        '
        Me.btnCodigoBas.Checked = True
        Me.btnCodigoBas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnCodigoBas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBas.Image = imgVazio
        Me.btnCodigoBas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBas.Name = "btnCodigoBas"
        Me.btnCodigoBas.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoBas.Text = "IntyBASIC"
        Me.btnCodigoBas.ToolTipText = "Código IntyBASIC"
        '
        'btnCodigoAsm
        '
        Me.btnCodigoAsm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoAsm.Image = imgVazio
        Me.btnCodigoAsm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoAsm.Name = "btnCodigoAsm"
        Me.btnCodigoAsm.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoAsm.Text = "Assembly"
        Me.btnCodigoAsm.ToolTipText = "Código Assembly (CP1610)"
        '
        'btnCodigoComentar
        '
        Me.btnCodigoComentar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoComentar.Image = imgVazio
        Me.btnCodigoComentar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoComentar.Name = "btnCodigoComentar"
        Me.btnCodigoComentar.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoComentar.Text = "Comentar"
        Me.btnCodigoComentar.ToolTipText = "Comentar ou descomentar as linhas selecionadas"
        '
        'btnCodigoIndentar
        '
        Me.btnCodigoIndentar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoIndentar.Image = imgVazio
        Me.btnCodigoIndentar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoIndentar.Name = "btnCodigoIndentar"
        Me.btnCodigoIndentar.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoIndentar.Text = "Indentar"
        '
        'btnCodigoUndo
        '
        Me.btnCodigoUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoUndo.Image = imgVazio
        Me.btnCodigoUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoUndo.Name = "btnCodigoUndo"
        Me.btnCodigoUndo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoUndo.Text = "Desfazer"
        '
        'btnCodigoRedo
        '
        Me.btnCodigoRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoRedo.Image = imgVazio
        Me.btnCodigoRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoRedo.Name = "btnCodigoRedo"
        Me.btnCodigoRedo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoRedo.Text = "Refazer"
        '
        'menSeparadorB2
        '
        Me.menSeparadorB2.Name = "menSeparadorB2"
        Me.menSeparadorB2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoBreak
        '
        Me.btnCodigoBreak.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBreak.Enabled = False
        Me.btnCodigoBreak.Image = imgVazio
        Me.btnCodigoBreak.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBreak.Name = "btnCodigoBreak"
        Me.btnCodigoBreak.Size = New System.Drawing.Size(29, 22)
        Me.btnCodigoBreak.Text = "Marcadores"
        Me.btnCodigoBreak.ToolTipText = "Ir para um marcador"
        '
        'btnCodigoBreakInclui
        '
        Me.btnCodigoBreakInclui.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBreakInclui.Image = imgVazio
        Me.btnCodigoBreakInclui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBreakInclui.Name = "btnCodigoBreakInclui"
        Me.btnCodigoBreakInclui.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoBreakInclui.Text = "Incluir"
        Me.btnCodigoBreakInclui.ToolTipText = "Marcar a linha atual"
        '
        'btnCodigoBreakIncluiTudo
        '
        Me.btnCodigoBreakIncluiTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBreakIncluiTudo.Image = imgVazio
        Me.btnCodigoBreakIncluiTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBreakIncluiTudo.Name = "btnCodigoBreakIncluiTudo"
        Me.btnCodigoBreakIncluiTudo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoBreakIncluiTudo.Text = "Incluir todos"
        Me.btnCodigoBreakIncluiTudo.ToolTipText = "Marcar todas as PROCEDURE"
        '
        'btnCodigoBreakExclui
        '
        Me.btnCodigoBreakExclui.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBreakExclui.Image = imgVazio
        Me.btnCodigoBreakExclui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBreakExclui.Name = "btnCodigoBreakExclui"
        Me.btnCodigoBreakExclui.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoBreakExclui.Text = "Excluir"
        Me.btnCodigoBreakExclui.ToolTipText = "Remover o marcador da linha atual"
        '
        'btnCodigoBreakExcluiTudo
        '
        Me.btnCodigoBreakExcluiTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoBreakExcluiTudo.Image = imgVazio
        Me.btnCodigoBreakExcluiTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoBreakExcluiTudo.Name = "btnCodigoBreakExcluiTudo"
        Me.btnCodigoBreakExcluiTudo.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoBreakExcluiTudo.Text = "Excluir todos"
        Me.btnCodigoBreakExcluiTudo.ToolTipText = "Remover todos os marcadores"
        '
        'txtCodigoBreakLinha
        '
        Me.txtCodigoBreakLinha.MaxLength = 6
        Me.txtCodigoBreakLinha.Name = "txtCodigoBreakLinha"
        Me.txtCodigoBreakLinha.Size = New System.Drawing.Size(50, 25)
        Me.txtCodigoBreakLinha.TextBox.MinimumSize = Me.txtCodigoBreakLinha.Size
        Me.txtCodigoBreakLinha.ToolTipText = "Ir para a linha"
        '
        'menSeparadorB3
        '
        Me.menSeparadorB3.Name = "menSeparadorB3"
        Me.menSeparadorB3.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoSpriteLista
        '
        Me.btnCodigoSpriteLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoSpriteLista.Enabled = False
        Me.btnCodigoSpriteLista.Image = imgVazio
        Me.btnCodigoSpriteLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoSpriteLista.Name = "btnCodigoSpriteLista"
        Me.btnCodigoSpriteLista.Size = New System.Drawing.Size(29, 22)
        Me.btnCodigoSpriteLista.Text = "Sprites"
        Me.btnCodigoSpriteLista.ToolTipText = "Inserir grupos de sprites no código"
        '
        'btnCodigoSpriteInserir
        '
        Me.btnCodigoSpriteInserir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoSpriteInserir.Image = imgVazio
        Me.btnCodigoSpriteInserir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoSpriteInserir.Name = "btnCodigoSpriteInserir"
        Me.btnCodigoSpriteInserir.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoSpriteInserir.Text = "SPRITE"
        Me.btnCodigoSpriteInserir.ToolTipText = "Inserir um comando SPRITE"
        '
        'btnCodigoTelaInserir
        '
        Me.btnCodigoTelaInserir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoTelaInserir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaInserirAtualizar, Me.btnTelaInserirNovo})
        Me.btnCodigoTelaInserir.Enabled = False
        Me.btnCodigoTelaInserir.Image = imgVazio
        Me.btnCodigoTelaInserir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoTelaInserir.Name = "btnCodigoTelaInserir"
        Me.btnCodigoTelaInserir.Size = New System.Drawing.Size(29, 22)
        Me.btnCodigoTelaInserir.Text = "Tela"
        Me.btnCodigoTelaInserir.ToolTipText = "Inserir o código da tela"
        '
        'btnTelaInserirAtualizar
        '
        Me.btnTelaInserirAtualizar.Name = "btnTelaInserirAtualizar"
        Me.btnTelaInserirAtualizar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaInserirAtualizar.Text = "Atualizar o código"
        '
        'btnTelaInserirNovo
        '
        Me.btnTelaInserirNovo.Name = "btnTelaInserirNovo"
        Me.btnTelaInserirNovo.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaInserirNovo.Text = "Inserir como código novo"
        '
        'btnCodigoIntycolorInserir
        '
        Me.btnCodigoIntycolorInserir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoIntycolorInserir.Enabled = False
        Me.btnCodigoIntycolorInserir.Image = imgVazio
        Me.btnCodigoIntycolorInserir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoIntycolorInserir.Name = "btnCodigoIntycolorInserir"
        Me.btnCodigoIntycolorInserir.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoIntycolorInserir.Text = "IntyColor"
        Me.btnCodigoIntycolorInserir.ToolTipText = "Inserir o código do IntyColor"
        '
        'btnCodigoSplash
        '
        Me.btnCodigoSplash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoSplash.Image = imgVazio
        Me.btnCodigoSplash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoSplash.Name = "btnCodigoSplash"
        Me.btnCodigoSplash.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoSplash.Text = "Abertura"
        Me.btnCodigoSplash.ToolTipText = "Inserir uma tela de abertura"
        '
        'menSeparadorB4
        '
        Me.menSeparadorB4.Name = "menSeparadorB4"
        Me.menSeparadorB4.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoParmBasic
        '
        Me.btnCodigoParmBasic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoParmBasic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCodigoParmBasicJlp, Me.btnCodigoParmBasicCc3, Me.btnCodigoParmBasicParms, Me.btnCodigoParmBasicParmsTxt, Me.btnCodigoParmBasicTitulo, Me.btnCodigoParmBasicTituloTxt})
        Me.btnCodigoParmBasic.Image = imgVazio
        Me.btnCodigoParmBasic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoParmBasic.Name = "btnCodigoParmBasic"
        Me.btnCodigoParmBasic.Size = New System.Drawing.Size(29, 22)
        Me.btnCodigoParmBasic.Text = "IntyBASIC"
        Me.btnCodigoParmBasic.ToolTipText = "Opções do IntyBASIC desta aba"
        '
        'btnCodigoParmBasicJlp
        '
        Me.btnCodigoParmBasicJlp.Name = "btnCodigoParmBasicJlp"
        Me.btnCodigoParmBasicJlp.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmBasicJlp.Text = "--jlp"
        '
        'btnCodigoParmBasicCc3
        '
        Me.btnCodigoParmBasicCc3.Name = "btnCodigoParmBasicCc3"
        Me.btnCodigoParmBasicCc3.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmBasicCc3.Text = "--cc3"
        '
        'btnCodigoParmBasicParms
        '
        Me.btnCodigoParmBasicParms.Name = "btnCodigoParmBasicParms"
        Me.btnCodigoParmBasicParms.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmBasicParms.Text = "Parâmetros adicionais"
        '
        'btnCodigoParmBasicParmsTxt
        '
        Me.btnCodigoParmBasicParmsTxt.Enabled = False
        Me.btnCodigoParmBasicParmsTxt.Name = "btnCodigoParmBasicParmsTxt"
        Me.btnCodigoParmBasicParmsTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnCodigoParmBasicTitulo
        '
        Me.btnCodigoParmBasicTitulo.Name = "btnCodigoParmBasicTitulo"
        Me.btnCodigoParmBasicTitulo.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmBasicTitulo.Text = "Título (--title)"
        '
        'btnCodigoParmBasicTituloTxt
        '
        Me.btnCodigoParmBasicTituloTxt.Enabled = False
        Me.btnCodigoParmBasicTituloTxt.Name = "btnCodigoParmBasicTituloTxt"
        Me.btnCodigoParmBasicTituloTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnCodigoParmJz
        '
        Me.btnCodigoParmJz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoParmJz.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCodigoParmJzVoice, Me.btnCodigoParmJzEcs, Me.btnCodigoParmJzSom, Me.btnCodigoParmJzKeyhack, Me.btnCodigoParmJzKeyhackTxt, Me.btnCodigoParmJzParms, Me.btnCodigoParmJzParmsTxt})
        Me.btnCodigoParmJz.Image = imgVazio
        Me.btnCodigoParmJz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoParmJz.Name = "btnCodigoParmJz"
        Me.btnCodigoParmJz.Size = New System.Drawing.Size(29, 22)
        Me.btnCodigoParmJz.Text = "jzIntv"
        Me.btnCodigoParmJz.ToolTipText = "Opções do jzIntv desta aba"
        '
        'btnCodigoParmJzVoice
        '
        Me.btnCodigoParmJzVoice.Name = "btnCodigoParmJzVoice"
        Me.btnCodigoParmJzVoice.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmJzVoice.Text = "Intellivoice"
        '
        'btnCodigoParmJzEcs
        '
        Me.btnCodigoParmJzEcs.Name = "btnCodigoParmJzEcs"
        Me.btnCodigoParmJzEcs.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmJzEcs.Text = "ECS"
        '
        'btnCodigoParmJzSom
        '
        Me.btnCodigoParmJzSom.Name = "btnCodigoParmJzSom"
        Me.btnCodigoParmJzSom.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmJzSom.Text = "Som"
        '
        'btnCodigoParmJzKeyhack
        '
        Me.btnCodigoParmJzKeyhack.Name = "btnCodigoParmJzKeyhack"
        Me.btnCodigoParmJzKeyhack.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmJzKeyhack.Text = "Arquivo de mapa de teclado"
        '
        'btnCodigoParmJzKeyhackTxt
        '
        Me.btnCodigoParmJzKeyhackTxt.Enabled = False
        Me.btnCodigoParmJzKeyhackTxt.Name = "btnCodigoParmJzKeyhackTxt"
        Me.btnCodigoParmJzKeyhackTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnCodigoParmJzParms
        '
        Me.btnCodigoParmJzParms.Name = "btnCodigoParmJzParms"
        Me.btnCodigoParmJzParms.Size = New System.Drawing.Size(180, 22)
        Me.btnCodigoParmJzParms.Text = "Parâmetros adicionais"
        '
        'btnCodigoParmJzParmsTxt
        '
        Me.btnCodigoParmJzParmsTxt.Enabled = False
        Me.btnCodigoParmJzParmsTxt.Name = "btnCodigoParmJzParmsTxt"
        Me.btnCodigoParmJzParmsTxt.Size = New System.Drawing.Size(120, 25)
        '
        'menSeparadorB5
        '
        Me.menSeparadorB5.Name = "menSeparadorB5"
        Me.menSeparadorB5.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoTestar
        '
        Me.btnCodigoTestar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoTestar.Image = imgVazio
        Me.btnCodigoTestar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoTestar.Name = "btnCodigoTestar"
        Me.btnCodigoTestar.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoTestar.Text = "Executar"
        Me.btnCodigoTestar.ToolTipText = "Compilar e executar no jzIntv"
        '
        'btnCodigoDebug
        '
        Me.btnCodigoDebug.CheckOnClick = True
        Me.btnCodigoDebug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoDebug.Image = imgVazio
        Me.btnCodigoDebug.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoDebug.Name = "btnCodigoDebug"
        Me.btnCodigoDebug.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoDebug.Text = "Depurar"
        Me.btnCodigoDebug.ToolTipText = "Executar com o depurador do jzIntv"
        '
        'menSeparadorB6
        '
        Me.menSeparadorB6.Name = "menSeparadorB6"
        Me.menSeparadorB6.Size = New System.Drawing.Size(6, 25)
        '
        'btnCodigoLog
        '
        Me.btnCodigoLog.CheckOnClick = True
        Me.btnCodigoLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCodigoLog.Image = imgVazio
        Me.btnCodigoLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCodigoLog.Name = "btnCodigoLog"
        Me.btnCodigoLog.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoLog.Text = "Log"
        Me.btnCodigoLog.ToolTipText = "Mostrar as mensagens da compilação"
        '
        'tabSprite
        '
        Me.tabSprite.Controls.Add(Me.tabSpriteTela)
        Me.tabSprite.Controls.Add(Me.tabTilesLog)
        Me.tabSprite.Controls.Add(Me.grpSpriteAnima)
        Me.tabSprite.Controls.Add(Me.chkSpriteCorTodos)
        Me.tabSprite.Controls.Add(Me.picSpriteCorSwap)
        Me.tabSprite.Controls.Add(Me.picSpriteCor2b)
        Me.tabSprite.Controls.Add(Me.picSpriteCor2a)
        Me.tabSprite.Controls.Add(Me.picSpriteCor)
        Me.tabSprite.Controls.Add(Me.tabSpriteIcones)
        Me.tabSprite.Controls.Add(Me.menBotoesSprite)
        Me.tabSprite.Location = New System.Drawing.Point(4, 28)
        Me.tabSprite.Name = "tabSprite"
        Me.tabSprite.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSprite.Size = New System.Drawing.Size(971, 611)
        Me.tabSprite.TabIndex = 1
        Me.tabSprite.Text = "Sprites"
        Me.tabSprite.UseVisualStyleBackColor = True
        '
        'tabSpriteTela
        '
        Me.tabSpriteTela.Controls.Add(Me.tabSpriteTela1)
        Me.tabSpriteTela.Controls.Add(Me.tabSpriteTela2)
        Me.tabSpriteTela.Controls.Add(Me.tabSpriteTela3)
        Me.tabSpriteTela.Location = New System.Drawing.Point(480, 32)
        Me.tabSpriteTela.Name = "tabSpriteTela"
        Me.tabSpriteTela.Padding = New System.Drawing.Point(10, 5)
        Me.tabSpriteTela.SelectedIndex = 0
        Me.tabSpriteTela.Size = New System.Drawing.Size(484, 570)
        Me.tabSpriteTela.TabIndex = 9
        '
        'tabSpriteTela1
        '
        Me.tabSpriteTela1.Controls.Add(Me.picSprite)
        Me.tabSpriteTela1.Controls.Add(Me.picSpriteSobreposicao)
        Me.tabSpriteTela1.Controls.Add(Me.picSpriteHScroll)
        Me.tabSpriteTela1.Controls.Add(Me.menBotoesSpriteDesenho)
        Me.tabSpriteTela1.Location = New System.Drawing.Point(4, 28)
        Me.tabSpriteTela1.Name = "tabSpriteTela1"
        Me.tabSpriteTela1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpriteTela1.Size = New System.Drawing.Size(476, 537)
        Me.tabSpriteTela1.TabIndex = 0
        Me.tabSpriteTela1.Text = "Editor"
        Me.tabSpriteTela1.UseVisualStyleBackColor = True
        '
        'picSprite
        '
        Me.picSprite.BackColor = System.Drawing.Color.DarkGray
        Me.picSprite.Location = New System.Drawing.Point(16, 40)
        Me.picSprite.Name = "picSprite"
        Me.picSprite.Size = New System.Drawing.Size(163, 163)
        Me.picSprite.TabIndex = 0
        Me.picSprite.TabStop = False
        Me.picSprite.Tag = ""
        '
        'picSpriteSobreposicao
        '
        Me.picSpriteSobreposicao.Location = New System.Drawing.Point(200, 40)
        Me.picSpriteSobreposicao.Name = "picSpriteSobreposicao"
        Me.picSpriteSobreposicao.Size = New System.Drawing.Size(64, 64)
        Me.picSpriteSobreposicao.TabIndex = 1
        Me.picSpriteSobreposicao.TabStop = False
        Me.picSpriteSobreposicao.Tag = "0;-1"
        '
        'picSpriteHScroll
        '
        Me.picSpriteHScroll.Location = New System.Drawing.Point(16, 360)
        Me.picSpriteHScroll.Name = "picSpriteHScroll"
        Me.picSpriteHScroll.Size = New System.Drawing.Size(163, 17)
        Me.picSpriteHScroll.TabIndex = 2
        Me.picSpriteHScroll.Visible = False
        '
        'menBotoesSpriteDesenho
        '
        Me.menBotoesSpriteDesenho.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesSpriteDesenho.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesSpriteDesenho.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteAlteraOk, Me.btnSpriteAlteraCancel, Me.menSeparadorD1, Me.btnSprite8x8, Me.btnSprite8x16, Me.menSeparadorD2, Me.btnSpriteLimpar, Me.btnSpriteInverterCor, Me.btnSpriteFlipH, Me.btnSpriteFlipV, Me.btnSpriteGirar, Me.btnSpriteEsquerda, Me.btnSpriteDireita, Me.btnSpriteCima, Me.btnSpriteBaixo, Me.menSeparadorD3, Me.btnSpriteMultiplo, Me.txtSpriteMultiplo, Me.btnSpriteSobreposicao})
        Me.menBotoesSpriteDesenho.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesSpriteDesenho.Name = "menBotoesSpriteDesenho"
        Me.menBotoesSpriteDesenho.Renderer = New CustomRenderer()
        Me.menBotoesSpriteDesenho.Size = New System.Drawing.Size(470, 25)
        Me.menBotoesSpriteDesenho.TabIndex = 3
        Me.menBotoesSpriteDesenho.Text = "Menu"
        '
        'btnSpriteAlteraOk
        '
        Me.btnSpriteAlteraOk.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteAlteraOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAlteraOk.Enabled = False
        Me.btnSpriteAlteraOk.Image = imgVazio
        Me.btnSpriteAlteraOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAlteraOk.Name = "btnSpriteAlteraOk"
        Me.btnSpriteAlteraOk.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAlteraOk.Text = "Ok"
        Me.btnSpriteAlteraOk.ToolTipText = "Confirmar as alterações"
        '
        'btnSpriteAlteraCancel
        '
        Me.btnSpriteAlteraCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteAlteraCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAlteraCancel.Enabled = False
        Me.btnSpriteAlteraCancel.Image = imgVazio
        Me.btnSpriteAlteraCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAlteraCancel.Name = "btnSpriteAlteraCancel"
        Me.btnSpriteAlteraCancel.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAlteraCancel.Text = "Cancelar"
        Me.btnSpriteAlteraCancel.ToolTipText = "Descartar as alterações"
        '
        'menSeparadorD1
        '
        Me.menSeparadorD1.Name = "menSeparadorD1"
        Me.menSeparadorD1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSprite8x8
        '
        Me.btnSprite8x8.Checked = True
        Me.btnSprite8x8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnSprite8x8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSprite8x8.Image = imgVazio
        Me.btnSprite8x8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSprite8x8.Name = "btnSprite8x8"
        Me.btnSprite8x8.Size = New System.Drawing.Size(23, 22)
        Me.btnSprite8x8.Text = "8x8"
        Me.btnSprite8x8.ToolTipText = "Sprite 8x8"
        '
        'btnSprite8x16
        '
        Me.btnSprite8x16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSprite8x16.Image = imgVazio
        Me.btnSprite8x16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSprite8x16.Name = "btnSprite8x16"
        Me.btnSprite8x16.Size = New System.Drawing.Size(23, 22)
        Me.btnSprite8x16.Text = "8x16"
        Me.btnSprite8x16.ToolTipText = "Sprite 8x16"
        '
        'menSeparadorD2
        '
        Me.menSeparadorD2.Name = "menSeparadorD2"
        Me.menSeparadorD2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteLimpar
        '
        Me.btnSpriteLimpar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLimpar.Image = imgVazio
        Me.btnSpriteLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLimpar.Name = "btnSpriteLimpar"
        Me.btnSpriteLimpar.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLimpar.Text = "Limpar"
        '
        'btnSpriteInverterCor
        '
        Me.btnSpriteInverterCor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteInverterCor.Enabled = False
        Me.btnSpriteInverterCor.Image = imgVazio
        Me.btnSpriteInverterCor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteInverterCor.Name = "btnSpriteInverterCor"
        Me.btnSpriteInverterCor.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteInverterCor.Text = "Inverter"
        Me.btnSpriteInverterCor.ToolTipText = "Inverter os pixels"
        '
        'btnSpriteFlipH
        '
        Me.btnSpriteFlipH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteFlipH.Image = imgVazio
        Me.btnSpriteFlipH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteFlipH.Name = "btnSpriteFlipH"
        Me.btnSpriteFlipH.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteFlipH.Text = "Espelhar X"
        Me.btnSpriteFlipH.ToolTipText = "Espelhar da esquerda para a direita"
        '
        'btnSpriteFlipV
        '
        Me.btnSpriteFlipV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteFlipV.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteFlipV1, Me.btnSpriteFlipV2, Me.btnSpriteFlipV3})
        Me.btnSpriteFlipV.Image = imgVazio
        Me.btnSpriteFlipV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteFlipV.Name = "btnSpriteFlipV"
        Me.btnSpriteFlipV.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteFlipV.Text = "Espelhar Y"
        Me.btnSpriteFlipV.ToolTipText = "Espelhar de cima para baixo"
        '
        'btnSpriteFlipV1
        '
        Me.btnSpriteFlipV1.Name = "btnSpriteFlipV1"
        Me.btnSpriteFlipV1.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteFlipV1.Text = "Metade superior"
        '
        'btnSpriteFlipV2
        '
        Me.btnSpriteFlipV2.Name = "btnSpriteFlipV2"
        Me.btnSpriteFlipV2.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteFlipV2.Text = "Metade inferior"
        '
        'btnSpriteFlipV3
        '
        Me.btnSpriteFlipV3.Name = "btnSpriteFlipV3"
        Me.btnSpriteFlipV3.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteFlipV3.Text = "Sprite inteiro"
        '
        'btnSpriteGirar
        '
        Me.btnSpriteGirar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteGirar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteGirar1, Me.btnSpriteGirar2, Me.btnSpriteGirar3})
        Me.btnSpriteGirar.Image = imgVazio
        Me.btnSpriteGirar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteGirar.Name = "btnSpriteGirar"
        Me.btnSpriteGirar.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteGirar.Text = "Girar"
        '
        'btnSpriteGirar1
        '
        Me.btnSpriteGirar1.Name = "btnSpriteGirar1"
        Me.btnSpriteGirar1.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteGirar1.Text = "90°"
        '
        'btnSpriteGirar2
        '
        Me.btnSpriteGirar2.Name = "btnSpriteGirar2"
        Me.btnSpriteGirar2.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteGirar2.Text = "180°"
        '
        'btnSpriteGirar3
        '
        Me.btnSpriteGirar3.Name = "btnSpriteGirar3"
        Me.btnSpriteGirar3.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteGirar3.Text = "270°"
        '
        'btnSpriteEsquerda
        '
        Me.btnSpriteEsquerda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteEsquerda.Image = imgVazio
        Me.btnSpriteEsquerda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteEsquerda.Name = "btnSpriteEsquerda"
        Me.btnSpriteEsquerda.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteEsquerda.Text = "Esquerda"
        Me.btnSpriteEsquerda.ToolTipText = "Deslocar os pixels para a esquerda"
        '
        'btnSpriteDireita
        '
        Me.btnSpriteDireita.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteDireita.Image = imgVazio
        Me.btnSpriteDireita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteDireita.Name = "btnSpriteDireita"
        Me.btnSpriteDireita.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteDireita.Text = "Direita"
        Me.btnSpriteDireita.ToolTipText = "Deslocar os pixels para a direita"
        '
        'btnSpriteCima
        '
        Me.btnSpriteCima.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteCima.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteCima1, Me.btnSpriteCima2, Me.btnSpriteCima3})
        Me.btnSpriteCima.Image = imgVazio
        Me.btnSpriteCima.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteCima.Name = "btnSpriteCima"
        Me.btnSpriteCima.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteCima.Text = "Cima"
        Me.btnSpriteCima.ToolTipText = "Deslocar as linhas para cima"
        '
        'btnSpriteCima1
        '
        Me.btnSpriteCima1.Name = "btnSpriteCima1"
        Me.btnSpriteCima1.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteCima1.Text = "Metade superior"
        '
        'btnSpriteCima2
        '
        Me.btnSpriteCima2.Name = "btnSpriteCima2"
        Me.btnSpriteCima2.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteCima2.Text = "Metade inferior"
        '
        'btnSpriteCima3
        '
        Me.btnSpriteCima3.Name = "btnSpriteCima3"
        Me.btnSpriteCima3.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteCima3.Text = "Sprite inteiro"
        '
        'btnSpriteBaixo
        '
        Me.btnSpriteBaixo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteBaixo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteBaixo1, Me.btnSpriteBaixo2, Me.btnSpriteBaixo3})
        Me.btnSpriteBaixo.Image = imgVazio
        Me.btnSpriteBaixo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteBaixo.Name = "btnSpriteBaixo"
        Me.btnSpriteBaixo.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteBaixo.Text = "Baixo"
        Me.btnSpriteBaixo.ToolTipText = "Deslocar as linhas para baixo"
        '
        'btnSpriteBaixo1
        '
        Me.btnSpriteBaixo1.Name = "btnSpriteBaixo1"
        Me.btnSpriteBaixo1.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteBaixo1.Text = "Metade superior"
        '
        'btnSpriteBaixo2
        '
        Me.btnSpriteBaixo2.Name = "btnSpriteBaixo2"
        Me.btnSpriteBaixo2.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteBaixo2.Text = "Metade inferior"
        '
        'btnSpriteBaixo3
        '
        Me.btnSpriteBaixo3.Name = "btnSpriteBaixo3"
        Me.btnSpriteBaixo3.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteBaixo3.Text = "Sprite inteiro"
        '
        'menSeparadorD3
        '
        Me.menSeparadorD3.Name = "menSeparadorD3"
        Me.menSeparadorD3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteMultiplo
        '
        Me.btnSpriteMultiplo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteMultiplo.Image = imgVazio
        Me.btnSpriteMultiplo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteMultiplo.Name = "btnSpriteMultiplo"
        Me.btnSpriteMultiplo.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteMultiplo.Text = "Repetir"
        '
        'txtSpriteMultiplo
        '
        Me.txtSpriteMultiplo.MaxLength = 2
        Me.txtSpriteMultiplo.Name = "txtSpriteMultiplo"
        Me.txtSpriteMultiplo.Size = New System.Drawing.Size(30, 25)
        Me.txtSpriteMultiplo.TextBox.MinimumSize = Me.txtSpriteMultiplo.Size
        Me.txtSpriteMultiplo.ToolTipText = "Múltiplo"
        '
        'btnSpriteSobreposicao
        '
        Me.btnSpriteSobreposicao.CheckOnClick = True
        Me.btnSpriteSobreposicao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteSobreposicao.Image = imgVazio
        Me.btnSpriteSobreposicao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteSobreposicao.Name = "btnSpriteSobreposicao"
        Me.btnSpriteSobreposicao.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteSobreposicao.Tag = "-;-;-;-;-;-"
        Me.btnSpriteSobreposicao.Text = "Sobrepor"
        Me.btnSpriteSobreposicao.ToolTipText = "Sobrepor outros sprites na prévia"
        '
        'tabSpriteTela2
        '
        Me.tabSpriteTela2.Controls.Add(Me.pnlSpriteLibIcone)
        Me.tabSpriteTela2.Controls.Add(Me.menBotoesSpriteLib)
        Me.tabSpriteTela2.Location = New System.Drawing.Point(4, 28)
        Me.tabSpriteTela2.Name = "tabSpriteTela2"
        Me.tabSpriteTela2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpriteTela2.Size = New System.Drawing.Size(476, 537)
        Me.tabSpriteTela2.TabIndex = 1
        Me.tabSpriteTela2.Text = "Biblioteca"
        Me.tabSpriteTela2.UseVisualStyleBackColor = True
        '
        'pnlSpriteLibIcone
        '
        Me.pnlSpriteLibIcone.AutoScroll = True
        Me.pnlSpriteLibIcone.Controls.Add(Me.picSpriteLibIcone)
        Me.pnlSpriteLibIcone.Location = New System.Drawing.Point(8, 36)
        Me.pnlSpriteLibIcone.Name = "pnlSpriteLibIcone"
        Me.pnlSpriteLibIcone.Size = New System.Drawing.Size(458, 492)
        Me.pnlSpriteLibIcone.TabIndex = 0
        '
        'picSpriteLibIcone
        '
        Me.picSpriteLibIcone.Location = New System.Drawing.Point(0, 0)
        Me.picSpriteLibIcone.Name = "picSpriteLibIcone"
        Me.picSpriteLibIcone.Size = New System.Drawing.Size(432, 54)
        Me.picSpriteLibIcone.TabIndex = 0
        Me.picSpriteLibIcone.TabStop = False
        Me.picSpriteLibIcone.Tag = ""
        '
        'menBotoesSpriteLib
        '
        Me.menBotoesSpriteLib.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesSpriteLib.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesSpriteLib.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteLibOk, Me.btnSpriteLibCancelar, Me.menSeparadorE1, Me.btnSpriteLibExportar, Me.btnSpriteLibImportar, Me.btnSpriteLibRenomear, Me.btnSpriteLibExcluir, Me.menSeparadorE2, Me.btnSpriteLibLibs, Me.menSeparadorE3, Me.txtSpriteLibIcone})
        Me.menBotoesSpriteLib.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesSpriteLib.Name = "menBotoesSpriteLib"
        Me.menBotoesSpriteLib.Size = New System.Drawing.Size(470, 25)
        Me.menBotoesSpriteLib.TabIndex = 1
        Me.menBotoesSpriteLib.Text = "Menu"
        '
        'btnSpriteLibOk
        '
        Me.btnSpriteLibOk.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteLibOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibOk.Enabled = False
        Me.btnSpriteLibOk.Image = imgVazio
        Me.btnSpriteLibOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibOk.Name = "btnSpriteLibOk"
        Me.btnSpriteLibOk.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibOk.Text = "Ok"
        Me.btnSpriteLibOk.ToolTipText = "Salvar a biblioteca"
        '
        'btnSpriteLibCancelar
        '
        Me.btnSpriteLibCancelar.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteLibCancelar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibCancelar.Enabled = False
        Me.btnSpriteLibCancelar.Image = imgVazio
        Me.btnSpriteLibCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibCancelar.Name = "btnSpriteLibCancelar"
        Me.btnSpriteLibCancelar.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibCancelar.Text = "Cancelar"
        '
        'menSeparadorE1
        '
        Me.menSeparadorE1.Name = "menSeparadorE1"
        Me.menSeparadorE1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteLibExportar
        '
        Me.btnSpriteLibExportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibExportar.Enabled = False
        Me.btnSpriteLibExportar.Image = imgVazio
        Me.btnSpriteLibExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibExportar.Name = "btnSpriteLibExportar"
        Me.btnSpriteLibExportar.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibExportar.Text = "Exportar"
        '
        'btnSpriteLibImportar
        '
        Me.btnSpriteLibImportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibImportar.Enabled = False
        Me.btnSpriteLibImportar.Image = imgVazio
        Me.btnSpriteLibImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibImportar.Name = "btnSpriteLibImportar"
        Me.btnSpriteLibImportar.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibImportar.Text = "Importar"
        '
        'btnSpriteLibRenomear
        '
        Me.btnSpriteLibRenomear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibRenomear.Enabled = False
        Me.btnSpriteLibRenomear.Image = imgVazio
        Me.btnSpriteLibRenomear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibRenomear.Name = "btnSpriteLibRenomear"
        Me.btnSpriteLibRenomear.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibRenomear.Text = "Renomear"
        '
        'btnSpriteLibExcluir
        '
        Me.btnSpriteLibExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibExcluir.Enabled = False
        Me.btnSpriteLibExcluir.Image = imgVazio
        Me.btnSpriteLibExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibExcluir.Name = "btnSpriteLibExcluir"
        Me.btnSpriteLibExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteLibExcluir.Text = "Apagar"
        '
        'menSeparadorE2
        '
        Me.menSeparadorE2.Name = "menSeparadorE2"
        Me.menSeparadorE2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteLibLibs
        '
        Me.btnSpriteLibLibs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteLibLibs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteLibLibsNova, Me.btnSpriteLibLibsSepara})
        Me.btnSpriteLibLibs.Image = imgVazio
        Me.btnSpriteLibLibs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteLibLibs.Name = "btnSpriteLibLibs"
        Me.btnSpriteLibLibs.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteLibLibs.Text = "Bibliotecas"
        Me.btnSpriteLibLibs.ToolTipText = "Escolher uma biblioteca de sprites"
        '
        'btnSpriteLibLibsNova
        '
        Me.btnSpriteLibLibsNova.Name = "btnSpriteLibLibsNova"
        Me.btnSpriteLibLibsNova.Size = New System.Drawing.Size(180, 22)
        Me.btnSpriteLibLibsNova.Text = "Nova biblioteca..."
        '
        'btnSpriteLibLibsSepara
        '
        Me.btnSpriteLibLibsSepara.Name = "btnSpriteLibLibsSepara"
        Me.btnSpriteLibLibsSepara.Size = New System.Drawing.Size(177, 6)
        '
        'menSeparadorE3
        '
        Me.menSeparadorE3.Name = "menSeparadorE3"
        Me.menSeparadorE3.Size = New System.Drawing.Size(6, 25)
        '
        'txtSpriteLibIcone
        '
        Me.txtSpriteLibIcone.Name = "txtSpriteLibIcone"
        Me.txtSpriteLibIcone.ReadOnly = True
        Me.txtSpriteLibIcone.Size = New System.Drawing.Size(120, 25)
        Me.txtSpriteLibIcone.TextBox.MinimumSize = Me.txtSpriteLibIcone.Size
        '
        'tabSpriteTela3
        '
        Me.tabSpriteTela3.Controls.Add(Me.picTelaBit14)
        Me.tabSpriteTela3.Controls.Add(Me.chkTelaEdicaoBit14Cor1)
        Me.tabSpriteTela3.Controls.Add(Me.chkTelaEdicaoBit14Cor2)
        Me.tabSpriteTela3.Controls.Add(Me.pnlTelaStatus)
        Me.tabSpriteTela3.Controls.Add(Me.btnTelaVScroll2)
        Me.tabSpriteTela3.Controls.Add(Me.btnTelaVScroll1)
        Me.tabSpriteTela3.Controls.Add(Me.btnTelaHScroll2)
        Me.tabSpriteTela3.Controls.Add(Me.btnTelaHScroll1)
        Me.tabSpriteTela3.Controls.Add(Me.picTelaVScroll)
        Me.tabSpriteTela3.Controls.Add(Me.picTelaHScroll)
        Me.tabSpriteTela3.Controls.Add(Me.picTela)
        Me.tabSpriteTela3.Controls.Add(Me.menBotoesTela)
        Me.tabSpriteTela3.Location = New System.Drawing.Point(4, 28)
        Me.tabSpriteTela3.Name = "tabSpriteTela3"
        Me.tabSpriteTela3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpriteTela3.Size = New System.Drawing.Size(476, 537)
        Me.tabSpriteTela3.TabIndex = 2
        Me.tabSpriteTela3.Text = "Telas"
        Me.tabSpriteTela3.UseVisualStyleBackColor = True
        '
        'picTelaBit14
        '
        Me.picTelaBit14.Location = New System.Drawing.Point(8, 340)
        Me.picTelaBit14.Name = "picTelaBit14"
        Me.picTelaBit14.Size = New System.Drawing.Size(408, 216)
        Me.picTelaBit14.TabIndex = 0
        Me.picTelaBit14.TabStop = False
        Me.picTelaBit14.Tag = "0;0"
        Me.picTelaBit14.Visible = False
        '
        'chkTelaEdicaoBit14Cor1
        '
        Me.chkTelaEdicaoBit14Cor1.AutoSize = True
        Me.chkTelaEdicaoBit14Cor1.Location = New System.Drawing.Point(8, 312)
        Me.chkTelaEdicaoBit14Cor1.Name = "chkTelaEdicaoBit14Cor1"
        Me.chkTelaEdicaoBit14Cor1.Size = New System.Drawing.Size(66, 19)
        Me.chkTelaEdicaoBit14Cor1.TabIndex = 1
        Me.chkTelaEdicaoBit14Cor1.Text = "Frente"
        Me.chkTelaEdicaoBit14Cor1.UseVisualStyleBackColor = True
        Me.chkTelaEdicaoBit14Cor1.Visible = False
        '
        'chkTelaEdicaoBit14Cor2
        '
        Me.chkTelaEdicaoBit14Cor2.AutoSize = True
        Me.chkTelaEdicaoBit14Cor2.Location = New System.Drawing.Point(200, 312)
        Me.chkTelaEdicaoBit14Cor2.Name = "chkTelaEdicaoBit14Cor2"
        Me.chkTelaEdicaoBit14Cor2.Size = New System.Drawing.Size(59, 19)
        Me.chkTelaEdicaoBit14Cor2.TabIndex = 2
        Me.chkTelaEdicaoBit14Cor2.Text = "Fundo"
        Me.chkTelaEdicaoBit14Cor2.UseVisualStyleBackColor = True
        Me.chkTelaEdicaoBit14Cor2.Visible = False
        '
        'pnlTelaStatus
        '
        Me.pnlTelaStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus1)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus0a)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus2)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus0b)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus3)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus0c)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus4)
        Me.pnlTelaStatus.Controls.Add(Me.lblTelaStatus5)
        Me.pnlTelaStatus.Location = New System.Drawing.Point(8, 270)
        Me.pnlTelaStatus.Name = "pnlTelaStatus"
        Me.pnlTelaStatus.Size = New System.Drawing.Size(425, 38)
        Me.pnlTelaStatus.TabIndex = 3
        '
        'lblTelaStatus1
        '
        Me.lblTelaStatus1.AutoSize = True
        Me.lblTelaStatus1.Location = New System.Drawing.Point(0, 2)
        Me.lblTelaStatus1.Name = "lblTelaStatus1"
        Me.lblTelaStatus1.Size = New System.Drawing.Size(42, 15)
        Me.lblTelaStatus1.TabIndex = 0
        Me.lblTelaStatus1.Text = "0/0(0)"
        '
        'lblTelaStatus0a
        '
        Me.lblTelaStatus0a.AutoSize = True
        Me.lblTelaStatus0a.Location = New System.Drawing.Point(44, 2)
        Me.lblTelaStatus0a.Name = "lblTelaStatus0a"
        Me.lblTelaStatus0a.Size = New System.Drawing.Size(21, 15)
        Me.lblTelaStatus0a.TabIndex = 1
        Me.lblTelaStatus0a.Text = " | "
        '
        'lblTelaStatus2
        '
        Me.lblTelaStatus2.AutoSize = True
        Me.lblTelaStatus2.Location = New System.Drawing.Point(65, 2)
        Me.lblTelaStatus2.Name = "lblTelaStatus2"
        Me.lblTelaStatus2.Size = New System.Drawing.Size(42, 15)
        Me.lblTelaStatus2.TabIndex = 2
        Me.lblTelaStatus2.Text = "0/0(0)"
        '
        'lblTelaStatus0b
        '
        Me.lblTelaStatus0b.AutoSize = True
        Me.lblTelaStatus0b.Location = New System.Drawing.Point(107, 2)
        Me.lblTelaStatus0b.Name = "lblTelaStatus0b"
        Me.lblTelaStatus0b.Size = New System.Drawing.Size(21, 15)
        Me.lblTelaStatus0b.TabIndex = 3
        Me.lblTelaStatus0b.Text = " | "
        '
        'lblTelaStatus3
        '
        Me.lblTelaStatus3.AutoSize = True
        Me.lblTelaStatus3.Location = New System.Drawing.Point(128, 2)
        Me.lblTelaStatus3.Name = "lblTelaStatus3"
        Me.lblTelaStatus3.Size = New System.Drawing.Size(42, 15)
        Me.lblTelaStatus3.TabIndex = 4
        Me.lblTelaStatus3.Text = "0/0(0)"
        '
        'lblTelaStatus0c
        '
        Me.lblTelaStatus0c.AutoSize = True
        Me.lblTelaStatus0c.Location = New System.Drawing.Point(170, 2)
        Me.lblTelaStatus0c.Name = "lblTelaStatus0c"
        Me.lblTelaStatus0c.Size = New System.Drawing.Size(21, 15)
        Me.lblTelaStatus0c.TabIndex = 5
        Me.lblTelaStatus0c.Text = " | "
        '
        'lblTelaStatus4
        '
        Me.lblTelaStatus4.AutoSize = True
        Me.lblTelaStatus4.Location = New System.Drawing.Point(191, 2)
        Me.lblTelaStatus4.Name = "lblTelaStatus4"
        Me.lblTelaStatus4.Size = New System.Drawing.Size(21, 15)
        Me.lblTelaStatus4.TabIndex = 6
        Me.lblTelaStatus4.Text = "0/0"
        '
        'lblTelaStatus5
        '
        Me.lblTelaStatus5.AutoSize = True
        Me.lblTelaStatus5.Location = New System.Drawing.Point(0, 19)
        Me.lblTelaStatus5.Name = "lblTelaStatus5"
        Me.lblTelaStatus5.Size = New System.Drawing.Size(0, 15)
        Me.lblTelaStatus5.TabIndex = 7
        Me.lblTelaStatus5.Tag = ""
        Me.lblTelaStatus5.Text = ""
        '
        'btnTelaVScroll2
        '
        Me.btnTelaVScroll2.Location = New System.Drawing.Point(416, 236)
        Me.btnTelaVScroll2.Name = "btnTelaVScroll2"
        Me.btnTelaVScroll2.Size = New System.Drawing.Size(17, 20)
        Me.btnTelaVScroll2.TabIndex = 4
        Me.btnTelaVScroll2.Text = "▼"
        Me.btnTelaVScroll2.UseVisualStyleBackColor = True
        '
        'btnTelaVScroll1
        '
        Me.btnTelaVScroll1.Location = New System.Drawing.Point(416, 36)
        Me.btnTelaVScroll1.Name = "btnTelaVScroll1"
        Me.btnTelaVScroll1.Size = New System.Drawing.Size(17, 20)
        Me.btnTelaVScroll1.TabIndex = 5
        Me.btnTelaVScroll1.Text = "▲"
        Me.btnTelaVScroll1.UseVisualStyleBackColor = True
        '
        'btnTelaHScroll2
        '
        Me.btnTelaHScroll2.Location = New System.Drawing.Point(396, 252)
        Me.btnTelaHScroll2.Name = "btnTelaHScroll2"
        Me.btnTelaHScroll2.Size = New System.Drawing.Size(20, 17)
        Me.btnTelaHScroll2.TabIndex = 6
        Me.btnTelaHScroll2.Text = "►"
        Me.btnTelaHScroll2.UseVisualStyleBackColor = True
        '
        'btnTelaHScroll1
        '
        Me.btnTelaHScroll1.Location = New System.Drawing.Point(8, 252)
        Me.btnTelaHScroll1.Name = "btnTelaHScroll1"
        Me.btnTelaHScroll1.Size = New System.Drawing.Size(20, 17)
        Me.btnTelaHScroll1.TabIndex = 7
        Me.btnTelaHScroll1.Text = "◄"
        Me.btnTelaHScroll1.UseVisualStyleBackColor = True
        '
        'picTelaVScroll
        '
        Me.picTelaVScroll.LargeChange = 1
        Me.picTelaVScroll.Location = New System.Drawing.Point(416, 56)
        Me.picTelaVScroll.Maximum = 0
        Me.picTelaVScroll.Name = "picTelaVScroll"
        Me.picTelaVScroll.Size = New System.Drawing.Size(17, 180)
        Me.picTelaVScroll.TabIndex = 8
        '
        'picTelaHScroll
        '
        Me.picTelaHScroll.LargeChange = 1
        Me.picTelaHScroll.Location = New System.Drawing.Point(28, 252)
        Me.picTelaHScroll.Maximum = 0
        Me.picTelaHScroll.Name = "picTelaHScroll"
        Me.picTelaHScroll.Size = New System.Drawing.Size(368, 17)
        Me.picTelaHScroll.TabIndex = 9
        '
        'picTela
        '
        Me.picTela.BackColor = System.Drawing.Color.Black
        Me.picTela.Controls.Add(Me.picTelaGrade)
        Me.picTela.Location = New System.Drawing.Point(8, 36)
        Me.picTela.Name = "picTela"
        Me.picTela.Size = New System.Drawing.Size(408, 216)
        Me.picTela.TabIndex = 10
        Me.picTela.TabStop = False
        Me.picTela.Tag = "0;0"
        '
        'picTelaGrade
        '
        Me.picTelaGrade.BackColor = System.Drawing.Color.Transparent
        Me.picTelaGrade.Location = New System.Drawing.Point(0, 0)
        Me.picTelaGrade.Name = "picTelaGrade"
        Me.picTelaGrade.Size = New System.Drawing.Size(408, 216)
        Me.picTelaGrade.TabIndex = 0
        Me.picTelaGrade.TabStop = False
        Me.picTelaGrade.Visible = False
        '
        'menBotoesTela
        '
        Me.menBotoesTela.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesTela.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesTela.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaEdicaoGrade, Me.menSeparadorF1, Me.cmbTelaNome, Me.btnTelaNomeOpcoes, Me.btnTelaSalvarOpcoes, Me.menSeparadorF2, Me.btnTelaEdicaoOpcoes, Me.btnTelaIntycolor, Me.btnTelaParmIntycolor})
        Me.menBotoesTela.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesTela.Name = "menBotoesTela"
        Me.menBotoesTela.Renderer = New CustomRenderer()
        Me.menBotoesTela.Size = New System.Drawing.Size(470, 25)
        Me.menBotoesTela.TabIndex = 11
        Me.menBotoesTela.Text = "Menu"
        '
        'btnTelaEdicaoGrade
        '
        Me.btnTelaEdicaoGrade.CheckOnClick = True
        Me.btnTelaEdicaoGrade.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaEdicaoGrade.Image = imgVazio
        Me.btnTelaEdicaoGrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaEdicaoGrade.Name = "btnTelaEdicaoGrade"
        Me.btnTelaEdicaoGrade.Size = New System.Drawing.Size(23, 22)
        Me.btnTelaEdicaoGrade.Text = "Grade"
        '
        'menSeparadorF1
        '
        Me.menSeparadorF1.Name = "menSeparadorF1"
        Me.menSeparadorF1.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTelaNome
        '
        Me.cmbTelaNome.Enabled = False
        Me.cmbTelaNome.Name = "cmbTelaNome"
        Me.cmbTelaNome.Size = New System.Drawing.Size(121, 25)
        Me.cmbTelaNome.Tag = "0"
        '
        'btnTelaNomeOpcoes
        '
        Me.btnTelaNomeOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaNomeOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaNomeIncluir, Me.btnTelaNomeAlterar, Me.btnTelaNomeDuplicar, Me.btnTelaNomeExcluir, Me.btnTelaNomeExcluirTudo})
        Me.btnTelaNomeOpcoes.Image = imgVazio
        Me.btnTelaNomeOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaNomeOpcoes.Name = "btnTelaNomeOpcoes"
        Me.btnTelaNomeOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnTelaNomeOpcoes.Text = "Tela"
        '
        'btnTelaNomeIncluir
        '
        Me.btnTelaNomeIncluir.Name = "btnTelaNomeIncluir"
        Me.btnTelaNomeIncluir.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaNomeIncluir.Text = "Nova tela..."
        '
        'btnTelaNomeAlterar
        '
        Me.btnTelaNomeAlterar.Name = "btnTelaNomeAlterar"
        Me.btnTelaNomeAlterar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaNomeAlterar.Text = "Redimensionar..."
        '
        'btnTelaNomeDuplicar
        '
        Me.btnTelaNomeDuplicar.Name = "btnTelaNomeDuplicar"
        Me.btnTelaNomeDuplicar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaNomeDuplicar.Text = "Duplicar"
        '
        'btnTelaNomeExcluir
        '
        Me.btnTelaNomeExcluir.Name = "btnTelaNomeExcluir"
        Me.btnTelaNomeExcluir.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaNomeExcluir.Text = "Excluir"
        '
        'btnTelaNomeExcluirTudo
        '
        Me.btnTelaNomeExcluirTudo.Name = "btnTelaNomeExcluirTudo"
        Me.btnTelaNomeExcluirTudo.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaNomeExcluirTudo.Text = "Excluir todas"
        '
        'btnTelaSalvarOpcoes
        '
        Me.btnTelaSalvarOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaSalvarOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaSalvar, Me.btnTelaSalvarComo, Me.btnTelaSalvarTodos})
        Me.btnTelaSalvarOpcoes.Image = imgVazio
        Me.btnTelaSalvarOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaSalvarOpcoes.Name = "btnTelaSalvarOpcoes"
        Me.btnTelaSalvarOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnTelaSalvarOpcoes.Text = "Bitmap"
        Me.btnTelaSalvarOpcoes.ToolTipText = "Salvar a tela como imagem BMP"
        '
        'btnTelaSalvar
        '
        Me.btnTelaSalvar.Name = "btnTelaSalvar"
        Me.btnTelaSalvar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaSalvar.Text = "Salvar"
        '
        'btnTelaSalvarComo
        '
        Me.btnTelaSalvarComo.Name = "btnTelaSalvarComo"
        Me.btnTelaSalvarComo.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaSalvarComo.Text = "Salvar como..."
        '
        'btnTelaSalvarTodos
        '
        Me.btnTelaSalvarTodos.Name = "btnTelaSalvarTodos"
        Me.btnTelaSalvarTodos.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaSalvarTodos.Tag = ""
        Me.btnTelaSalvarTodos.Text = "Salvar todas"
        '
        'menSeparadorF2
        '
        Me.menSeparadorF2.Name = "menSeparadorF2"
        Me.menSeparadorF2.Size = New System.Drawing.Size(6, 25)
        '
        'btnTelaEdicaoOpcoes
        '
        Me.btnTelaEdicaoOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaEdicaoOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaEdicaoLimpar, Me.btnTelaEdicaoRecortar, Me.btnTelaEdicaoCopiar, Me.btnTelaEdicaoColar, Me.btnTelaEdicaoFlipX, Me.btnTelaEdicaoFlipY, Me.btnTelaEdicaoTrocarCor, Me.btnTelaEdicaoSeparador1, Me.btnTelaEdicaoBit14, Me.btnTelaEdicaoBit15})
        Me.btnTelaEdicaoOpcoes.Image = imgVazio
        Me.btnTelaEdicaoOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaEdicaoOpcoes.Name = "btnTelaEdicaoOpcoes"
        Me.btnTelaEdicaoOpcoes.Size = New System.Drawing.Size(29, 22)
        Me.btnTelaEdicaoOpcoes.Tag = ""
        Me.btnTelaEdicaoOpcoes.Text = "Editar"
        '
        'btnTelaEdicaoLimpar
        '
        Me.btnTelaEdicaoLimpar.Name = "btnTelaEdicaoLimpar"
        Me.btnTelaEdicaoLimpar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoLimpar.Text = "Limpar"
        '
        'btnTelaEdicaoRecortar
        '
        Me.btnTelaEdicaoRecortar.CheckOnClick = True
        Me.btnTelaEdicaoRecortar.Name = "btnTelaEdicaoRecortar"
        Me.btnTelaEdicaoRecortar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoRecortar.Tag = ""
        Me.btnTelaEdicaoRecortar.Text = "Recortar"
        '
        'btnTelaEdicaoCopiar
        '
        Me.btnTelaEdicaoCopiar.CheckOnClick = True
        Me.btnTelaEdicaoCopiar.Name = "btnTelaEdicaoCopiar"
        Me.btnTelaEdicaoCopiar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoCopiar.Tag = ""
        Me.btnTelaEdicaoCopiar.Text = "Copiar"
        '
        'btnTelaEdicaoColar
        '
        Me.btnTelaEdicaoColar.CheckOnClick = True
        Me.btnTelaEdicaoColar.Name = "btnTelaEdicaoColar"
        Me.btnTelaEdicaoColar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoColar.Text = "Colar"
        '
        'btnTelaEdicaoFlipX
        '
        Me.btnTelaEdicaoFlipX.CheckOnClick = True
        Me.btnTelaEdicaoFlipX.Name = "btnTelaEdicaoFlipX"
        Me.btnTelaEdicaoFlipX.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoFlipX.Text = "Espelhar X"
        '
        'btnTelaEdicaoFlipY
        '
        Me.btnTelaEdicaoFlipY.CheckOnClick = True
        Me.btnTelaEdicaoFlipY.Name = "btnTelaEdicaoFlipY"
        Me.btnTelaEdicaoFlipY.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoFlipY.Text = "Espelhar Y"
        '
        'btnTelaEdicaoTrocarCor
        '
        Me.btnTelaEdicaoTrocarCor.Name = "btnTelaEdicaoTrocarCor"
        Me.btnTelaEdicaoTrocarCor.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoTrocarCor.Text = "Trocar cor..."
        '
        'btnTelaEdicaoSeparador1
        '
        Me.btnTelaEdicaoSeparador1.Name = "btnTelaEdicaoSeparador1"
        Me.btnTelaEdicaoSeparador1.Size = New System.Drawing.Size(177, 6)
        '
        'btnTelaEdicaoBit14
        '
        Me.btnTelaEdicaoBit14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaEdicaoBit14Marcar, Me.btnTelaEdicaoBit14MarcarSel, Me.btnTelaEdicaoBit14Limpar})
        Me.btnTelaEdicaoBit14.Name = "btnTelaEdicaoBit14"
        Me.btnTelaEdicaoBit14.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit14.Text = "Bit 14"
        '
        'btnTelaEdicaoBit14Marcar
        '
        Me.btnTelaEdicaoBit14Marcar.CheckOnClick = True
        Me.btnTelaEdicaoBit14Marcar.Name = "btnTelaEdicaoBit14Marcar"
        Me.btnTelaEdicaoBit14Marcar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit14Marcar.Text = "Marcar"
        '
        'btnTelaEdicaoBit14MarcarSel
        '
        Me.btnTelaEdicaoBit14MarcarSel.CheckOnClick = True
        Me.btnTelaEdicaoBit14MarcarSel.Name = "btnTelaEdicaoBit14MarcarSel"
        Me.btnTelaEdicaoBit14MarcarSel.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit14MarcarSel.Text = "Marcar iguais"
        '
        'btnTelaEdicaoBit14Limpar
        '
        Me.btnTelaEdicaoBit14Limpar.Name = "btnTelaEdicaoBit14Limpar"
        Me.btnTelaEdicaoBit14Limpar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit14Limpar.Text = "Limpar"
        '
        'btnTelaEdicaoBit15
        '
        Me.btnTelaEdicaoBit15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaEdicaoBit15Marcar, Me.btnTelaEdicaoBit15MarcarSel, Me.btnTelaEdicaoBit15Limpar})
        Me.btnTelaEdicaoBit15.Name = "btnTelaEdicaoBit15"
        Me.btnTelaEdicaoBit15.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit15.Text = "Bit 15"
        '
        'btnTelaEdicaoBit15Marcar
        '
        Me.btnTelaEdicaoBit15Marcar.CheckOnClick = True
        Me.btnTelaEdicaoBit15Marcar.Name = "btnTelaEdicaoBit15Marcar"
        Me.btnTelaEdicaoBit15Marcar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit15Marcar.Text = "Marcar"
        '
        'btnTelaEdicaoBit15MarcarSel
        '
        Me.btnTelaEdicaoBit15MarcarSel.CheckOnClick = True
        Me.btnTelaEdicaoBit15MarcarSel.Name = "btnTelaEdicaoBit15MarcarSel"
        Me.btnTelaEdicaoBit15MarcarSel.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit15MarcarSel.Text = "Marcar iguais"
        '
        'btnTelaEdicaoBit15Limpar
        '
        Me.btnTelaEdicaoBit15Limpar.Name = "btnTelaEdicaoBit15Limpar"
        Me.btnTelaEdicaoBit15Limpar.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaEdicaoBit15Limpar.Text = "Limpar"
        '
        'btnTelaIntycolor
        '
        Me.btnTelaIntycolor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaIntycolor.Image = imgVazio
        Me.btnTelaIntycolor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaIntycolor.Name = "btnTelaIntycolor"
        Me.btnTelaIntycolor.Size = New System.Drawing.Size(23, 22)
        Me.btnTelaIntycolor.Text = "IntyColor"
        Me.btnTelaIntycolor.ToolTipText = "Converter esta tela com o IntyColor"
        '
        'btnTelaParmIntycolor
        '
        Me.btnTelaParmIntycolor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaParmIntycolor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaParmIntycolorAsm, Me.btnTelaParmIntycolorBas, Me.btnTelaParmIntycolorParms, Me.btnTelaParmIntycolorParmsTxt, Me.btnTelaParmIntycolorOffset, Me.btnTelaParmIntycolorOffsetTxt, Me.btnTelaParmIntycolorFlipX, Me.btnTelaParmIntycolorFlipY, Me.btnTelaParmIntycolorReport, Me.btnTelaParmSeparador1, Me.btnTelaParmBit14, Me.btnTelaParmBit15})
        Me.btnTelaParmIntycolor.Image = imgVazio
        Me.btnTelaParmIntycolor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaParmIntycolor.Name = "btnTelaParmIntycolor"
        Me.btnTelaParmIntycolor.Size = New System.Drawing.Size(29, 22)
        Me.btnTelaParmIntycolor.Text = "Opções"
        Me.btnTelaParmIntycolor.ToolTipText = "Opções do IntyColor"
        '
        'btnTelaParmIntycolorAsm
        '
        Me.btnTelaParmIntycolorAsm.CheckOnClick = True
        Me.btnTelaParmIntycolorAsm.Name = "btnTelaParmIntycolorAsm"
        Me.btnTelaParmIntycolorAsm.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorAsm.Text = "Assembly"
        '
        'btnTelaParmIntycolorBas
        '
        Me.btnTelaParmIntycolorBas.Checked = True
        Me.btnTelaParmIntycolorBas.CheckOnClick = True
        Me.btnTelaParmIntycolorBas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnTelaParmIntycolorBas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaParmIntycolorBitmap, Me.btnTelaParmIntycolorPrint, Me.btnTelaParmIntycolorStub})
        Me.btnTelaParmIntycolorBas.Name = "btnTelaParmIntycolorBas"
        Me.btnTelaParmIntycolorBas.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorBas.Text = "IntyBASIC (-b)"
        '
        'btnTelaParmIntycolorBitmap
        '
        Me.btnTelaParmIntycolorBitmap.CheckOnClick = True
        Me.btnTelaParmIntycolorBitmap.Name = "btnTelaParmIntycolorBitmap"
        Me.btnTelaParmIntycolorBitmap.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorBitmap.Text = "Bitmap (-i)"
        '
        'btnTelaParmIntycolorPrint
        '
        Me.btnTelaParmIntycolorPrint.CheckOnClick = True
        Me.btnTelaParmIntycolorPrint.Name = "btnTelaParmIntycolorPrint"
        Me.btnTelaParmIntycolorPrint.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorPrint.Text = "PRINT (-p)"
        '
        'btnTelaParmIntycolorStub
        '
        Me.btnTelaParmIntycolorStub.CheckOnClick = True
        Me.btnTelaParmIntycolorStub.Name = "btnTelaParmIntycolorStub"
        Me.btnTelaParmIntycolorStub.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorStub.Text = "Sem stub (-n)"
        '
        'btnTelaParmIntycolorParms
        '
        Me.btnTelaParmIntycolorParms.Name = "btnTelaParmIntycolorParms"
        Me.btnTelaParmIntycolorParms.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorParms.Text = "Parâmetros adicionais"
        '
        'btnTelaParmIntycolorParmsTxt
        '
        Me.btnTelaParmIntycolorParmsTxt.Enabled = False
        Me.btnTelaParmIntycolorParmsTxt.Name = "btnTelaParmIntycolorParmsTxt"
        Me.btnTelaParmIntycolorParmsTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnTelaParmIntycolorOffset
        '
        Me.btnTelaParmIntycolorOffset.Name = "btnTelaParmIntycolorOffset"
        Me.btnTelaParmIntycolorOffset.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorOffset.Text = "Deslocamento de cartão (-o)"
        '
        'btnTelaParmIntycolorOffsetTxt
        '
        Me.btnTelaParmIntycolorOffsetTxt.Enabled = False
        Me.btnTelaParmIntycolorOffsetTxt.Name = "btnTelaParmIntycolorOffsetTxt"
        Me.btnTelaParmIntycolorOffsetTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnTelaParmIntycolorFlipX
        '
        Me.btnTelaParmIntycolorFlipX.CheckOnClick = True
        Me.btnTelaParmIntycolorFlipX.Name = "btnTelaParmIntycolorFlipX"
        Me.btnTelaParmIntycolorFlipX.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorFlipX.Text = "Espelhar X (-fx)"
        '
        'btnTelaParmIntycolorFlipY
        '
        Me.btnTelaParmIntycolorFlipY.CheckOnClick = True
        Me.btnTelaParmIntycolorFlipY.Name = "btnTelaParmIntycolorFlipY"
        Me.btnTelaParmIntycolorFlipY.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorFlipY.Text = "Espelhar Y (-fy)"
        '
        'btnTelaParmIntycolorReport
        '
        Me.btnTelaParmIntycolorReport.CheckOnClick = True
        Me.btnTelaParmIntycolorReport.Name = "btnTelaParmIntycolorReport"
        Me.btnTelaParmIntycolorReport.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmIntycolorReport.Text = "Relatório (-r)"
        '
        'btnTelaParmSeparador1
        '
        Me.btnTelaParmSeparador1.Name = "btnTelaParmSeparador1"
        Me.btnTelaParmSeparador1.Size = New System.Drawing.Size(177, 6)
        '
        'btnTelaParmBit14
        '
        Me.btnTelaParmBit14.CheckOnClick = True
        Me.btnTelaParmBit14.Name = "btnTelaParmBit14"
        Me.btnTelaParmBit14.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmBit14.Text = "Bit 14"
        '
        'btnTelaParmBit15
        '
        Me.btnTelaParmBit15.CheckOnClick = True
        Me.btnTelaParmBit15.Name = "btnTelaParmBit15"
        Me.btnTelaParmBit15.Size = New System.Drawing.Size(180, 22)
        Me.btnTelaParmBit15.Text = "Bit 15"
        '
        'tabTilesLog
        '
        Me.tabTilesLog.Controls.Add(Me.tabTilesLog1)
        Me.tabTilesLog.Controls.Add(Me.tabTilesLog2)
        Me.tabTilesLog.Controls.Add(Me.tabTilesLog3)
        Me.tabTilesLog.Controls.Add(Me.tabTilesLog4)
        Me.tabTilesLog.Location = New System.Drawing.Point(8, 346)
        Me.tabTilesLog.Name = "tabTilesLog"
        Me.tabTilesLog.Padding = New System.Drawing.Point(10, 5)
        Me.tabTilesLog.SelectedIndex = 0
        Me.tabTilesLog.Size = New System.Drawing.Size(464, 256)
        Me.tabTilesLog.TabIndex = 10
        Me.tabTilesLog.Visible = False
        '
        'tabTilesLog1
        '
        Me.tabTilesLog1.Controls.Add(Me.txtTilesLog1)
        Me.tabTilesLog1.Location = New System.Drawing.Point(4, 28)
        Me.tabTilesLog1.Name = "tabTilesLog1"
        Me.tabTilesLog1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTilesLog1.Size = New System.Drawing.Size(456, 224)
        Me.tabTilesLog1.TabIndex = 0
        Me.tabTilesLog1.Text = "Log"
        Me.tabTilesLog1.UseVisualStyleBackColor = True
        '
        'txtTilesLog1
        '
        Me.txtTilesLog1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTilesLog1.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtTilesLog1.Location = New System.Drawing.Point(3, 3)
        Me.txtTilesLog1.Multiline = True
        Me.txtTilesLog1.Name = "txtTilesLog1"
        Me.txtTilesLog1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTilesLog1.Size = New System.Drawing.Size(100, 100)
        Me.txtTilesLog1.TabIndex = 0
        Me.txtTilesLog1.WordWrap = False
        '
        'tabTilesLog2
        '
        Me.tabTilesLog2.Controls.Add(Me.txtTilesLog2)
        Me.tabTilesLog2.Location = New System.Drawing.Point(4, 28)
        Me.tabTilesLog2.Name = "tabTilesLog2"
        Me.tabTilesLog2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTilesLog2.Size = New System.Drawing.Size(456, 224)
        Me.tabTilesLog2.TabIndex = 1
        Me.tabTilesLog2.Text = "Código"
        Me.tabTilesLog2.UseVisualStyleBackColor = True
        '
        'txtTilesLog2
        '
        Me.txtTilesLog2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTilesLog2.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtTilesLog2.Location = New System.Drawing.Point(3, 3)
        Me.txtTilesLog2.Multiline = True
        Me.txtTilesLog2.Name = "txtTilesLog2"
        Me.txtTilesLog2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTilesLog2.Size = New System.Drawing.Size(100, 100)
        Me.txtTilesLog2.TabIndex = 0
        Me.txtTilesLog2.Tag = ""
        Me.txtTilesLog2.WordWrap = False
        '
        'tabTilesLog3
        '
        Me.tabTilesLog3.AutoScroll = True
        Me.tabTilesLog3.Controls.Add(Me.picTelaPreview)
        Me.tabTilesLog3.Location = New System.Drawing.Point(4, 28)
        Me.tabTilesLog3.Name = "tabTilesLog3"
        Me.tabTilesLog3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTilesLog3.Size = New System.Drawing.Size(456, 224)
        Me.tabTilesLog3.TabIndex = 2
        Me.tabTilesLog3.Text = "Prévia"
        Me.tabTilesLog3.UseVisualStyleBackColor = True
        '
        'picTelaPreview
        '
        Me.picTelaPreview.Location = New System.Drawing.Point(3, 3)
        Me.picTelaPreview.Name = "picTelaPreview"
        Me.picTelaPreview.Size = New System.Drawing.Size(320, 192)
        Me.picTelaPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTelaPreview.TabIndex = 0
        Me.picTelaPreview.TabStop = False
        '
        'tabTilesLog4
        '
        Me.tabTilesLog4.AutoScroll = True
        Me.tabTilesLog4.Controls.Add(Me.picTelaReport)
        Me.tabTilesLog4.Location = New System.Drawing.Point(4, 28)
        Me.tabTilesLog4.Name = "tabTilesLog4"
        Me.tabTilesLog4.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTilesLog4.Size = New System.Drawing.Size(456, 224)
        Me.tabTilesLog4.TabIndex = 3
        Me.tabTilesLog4.Text = "Relatório"
        Me.tabTilesLog4.UseVisualStyleBackColor = True
        '
        'picTelaReport
        '
        Me.picTelaReport.Location = New System.Drawing.Point(3, 3)
        Me.picTelaReport.Name = "picTelaReport"
        Me.picTelaReport.Size = New System.Drawing.Size(320, 192)
        Me.picTelaReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTelaReport.TabIndex = 0
        Me.picTelaReport.TabStop = False
        '
        'grpSpriteAnima
        '
        Me.grpSpriteAnima.Controls.Add(Me.trkSpriteAnima)
        Me.grpSpriteAnima.Controls.Add(Me.rdbSpriteAnima)
        Me.grpSpriteAnima.Controls.Add(Me.picSpriteAnima)
        Me.grpSpriteAnima.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpSpriteAnima.Location = New System.Drawing.Point(8, 252)
        Me.grpSpriteAnima.Name = "grpSpriteAnima"
        Me.grpSpriteAnima.Size = New System.Drawing.Size(464, 88)
        Me.grpSpriteAnima.TabIndex = 11
        Me.grpSpriteAnima.TabStop = False
        Me.grpSpriteAnima.Text = "Animação"
        '
        'trkSpriteAnima
        '
        Me.trkSpriteAnima.AutoSize = False
        Me.trkSpriteAnima.Location = New System.Drawing.Point(120, 32)
        Me.trkSpriteAnima.Maximum = 10
        Me.trkSpriteAnima.Minimum = 1
        Me.trkSpriteAnima.Name = "trkSpriteAnima"
        Me.trkSpriteAnima.Size = New System.Drawing.Size(200, 32)
        Me.trkSpriteAnima.TabIndex = 0
        Me.trkSpriteAnima.Value = 5
        '
        'rdbSpriteAnima
        '
        Me.rdbSpriteAnima.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdbSpriteAnima.AutoCheck = False
        Me.rdbSpriteAnima.Location = New System.Drawing.Point(80, 36)
        Me.rdbSpriteAnima.Name = "rdbSpriteAnima"
        Me.rdbSpriteAnima.Size = New System.Drawing.Size(32, 28)
        Me.rdbSpriteAnima.TabIndex = 1
        Me.rdbSpriteAnima.Text = "►"
        Me.rdbSpriteAnima.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdbSpriteAnima.UseVisualStyleBackColor = True
        '
        'picSpriteAnima
        '
        Me.picSpriteAnima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteAnima.Location = New System.Drawing.Point(16, 24)
        Me.picSpriteAnima.Name = "picSpriteAnima"
        Me.picSpriteAnima.Size = New System.Drawing.Size(54, 54)
        Me.picSpriteAnima.TabIndex = 2
        Me.picSpriteAnima.TabStop = False
        '
        'chkSpriteCorTodos
        '
        Me.chkSpriteCorTodos.AutoSize = True
        Me.chkSpriteCorTodos.Location = New System.Drawing.Point(252, 216)
        Me.chkSpriteCorTodos.Name = "chkSpriteCorTodos"
        Me.chkSpriteCorTodos.Size = New System.Drawing.Size(157, 19)
        Me.chkSpriteCorTodos.TabIndex = 12
        Me.chkSpriteCorTodos.Text = "Cor para toda a aba"
        Me.chkSpriteCorTodos.UseVisualStyleBackColor = True
        Me.chkSpriteCorTodos.Visible = False
        '
        'picSpriteCorSwap
        '
        Me.picSpriteCorSwap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteCorSwap.Location = New System.Drawing.Point(204, 223)
        Me.picSpriteCorSwap.Name = "picSpriteCorSwap"
        Me.picSpriteCorSwap.Size = New System.Drawing.Size(16, 16)
        Me.picSpriteCorSwap.TabIndex = 13
        Me.picSpriteCorSwap.TabStop = False
        Me.tipPrincipal.SetToolTip(Me.picSpriteCorSwap, "Trocar as cores")
        '
        'picSpriteCor2b
        '
        Me.picSpriteCor2b.BackColor = System.Drawing.Color.Black
        Me.picSpriteCor2b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteCor2b.Location = New System.Drawing.Point(180, 232)
        Me.picSpriteCor2b.Name = "picSpriteCor2b"
        Me.picSpriteCor2b.Size = New System.Drawing.Size(20, 20)
        Me.picSpriteCor2b.TabIndex = 14
        Me.picSpriteCor2b.TabStop = False
        Me.picSpriteCor2b.Tag = "0"
        Me.tipPrincipal.SetToolTip(Me.picSpriteCor2b, "Cor do botão direito")
        '
        'picSpriteCor2a
        '
        Me.picSpriteCor2a.BackColor = System.Drawing.Color.White
        Me.picSpriteCor2a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteCor2a.Location = New System.Drawing.Point(180, 208)
        Me.picSpriteCor2a.Name = "picSpriteCor2a"
        Me.picSpriteCor2a.Size = New System.Drawing.Size(20, 20)
        Me.picSpriteCor2a.TabIndex = 15
        Me.picSpriteCor2a.TabStop = False
        Me.picSpriteCor2a.Tag = "7"
        Me.tipPrincipal.SetToolTip(Me.picSpriteCor2a, "Cor do botão esquerdo")
        '
        'picSpriteCor
        '
        Me.picSpriteCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteCor.Enabled = False
        Me.picSpriteCor.Location = New System.Drawing.Point(8, 208)
        Me.picSpriteCor.Name = "picSpriteCor"
        Me.picSpriteCor.Size = New System.Drawing.Size(162, 42)
        Me.picSpriteCor.TabIndex = 16
        Me.picSpriteCor.TabStop = False
        Me.picSpriteCor.Tag = "0"
        Me.tipPrincipal.SetToolTip(Me.picSpriteCor, "Paleta de cores")
        '
        'tabSpriteIcones
        '
        Me.tabSpriteIcones.Location = New System.Drawing.Point(8, 32)
        Me.tabSpriteIcones.Name = "tabSpriteIcones"
        Me.tabSpriteIcones.Size = New System.Drawing.Size(464, 170)
        Me.tabSpriteIcones.TabIndex = 17
        '
        'menBotoesSprite
        '
        Me.menBotoesSprite.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesSprite.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesSprite.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteCapturar, Me.menSeparadorC1, Me.btnSpriteAbaIncluir, Me.btnSpriteAbaExcluir, Me.btnSpriteAbaExcluirTudo, Me.txtSpriteAbaNome, Me.btnSpriteAbaNomeOk, Me.btnSpriteAbaNomeCancel, Me.menSeparadorC2, Me.btnSpriteInclui, Me.btnSpriteExclui, Me.btnSpriteExcluiTudo, Me.btnSpriteDuplica, Me.btnSpriteMover, Me.btnSpriteSubir, Me.btnSpriteDescer, Me.menSeparadorC3, Me.txtSpriteConst, Me.ToolStripButton1})
        Me.menBotoesSprite.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesSprite.Name = "menBotoesSprite"
        Me.menBotoesSprite.Size = New System.Drawing.Size(965, 25)
        Me.menBotoesSprite.TabIndex = 18
        Me.menBotoesSprite.Text = "Menu"
        '
        'btnSpriteCapturar
        '
        Me.btnSpriteCapturar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteCapturar.Enabled = False
        Me.btnSpriteCapturar.Image = imgVazio
        Me.btnSpriteCapturar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteCapturar.Name = "btnSpriteCapturar"
        Me.btnSpriteCapturar.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteCapturar.Text = "Capturar"
        Me.btnSpriteCapturar.ToolTipText = "Capturar os sprites do código atual"
        '
        'menSeparadorC1
        '
        Me.menSeparadorC1.Name = "menSeparadorC1"
        Me.menSeparadorC1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteAbaIncluir
        '
        Me.btnSpriteAbaIncluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAbaIncluir.Image = imgVazio
        Me.btnSpriteAbaIncluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAbaIncluir.Name = "btnSpriteAbaIncluir"
        Me.btnSpriteAbaIncluir.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAbaIncluir.Text = "Nova aba"
        Me.btnSpriteAbaIncluir.ToolTipText = "Incluir uma aba de sprites"
        '
        'btnSpriteAbaExcluir
        '
        Me.btnSpriteAbaExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAbaExcluir.Image = imgVazio
        Me.btnSpriteAbaExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAbaExcluir.Name = "btnSpriteAbaExcluir"
        Me.btnSpriteAbaExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAbaExcluir.Text = "Excluir aba"
        '
        'btnSpriteAbaExcluirTudo
        '
        Me.btnSpriteAbaExcluirTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAbaExcluirTudo.Image = imgVazio
        Me.btnSpriteAbaExcluirTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAbaExcluirTudo.Name = "btnSpriteAbaExcluirTudo"
        Me.btnSpriteAbaExcluirTudo.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAbaExcluirTudo.Text = "Excluir todas as abas"
        '
        'txtSpriteAbaNome
        '
        Me.txtSpriteAbaNome.Enabled = False
        Me.txtSpriteAbaNome.Name = "txtSpriteAbaNome"
        Me.txtSpriteAbaNome.Size = New System.Drawing.Size(100, 25)
        Me.txtSpriteAbaNome.TextBox.MinimumSize = Me.txtSpriteAbaNome.Size
        '
        'btnSpriteAbaNomeOk
        '
        Me.btnSpriteAbaNomeOk.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteAbaNomeOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAbaNomeOk.Enabled = False
        Me.btnSpriteAbaNomeOk.Image = imgVazio
        Me.btnSpriteAbaNomeOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAbaNomeOk.Name = "btnSpriteAbaNomeOk"
        Me.btnSpriteAbaNomeOk.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAbaNomeOk.Text = "Ok"
        Me.btnSpriteAbaNomeOk.ToolTipText = "Renomear a aba"
        '
        'btnSpriteAbaNomeCancel
        '
        Me.btnSpriteAbaNomeCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSpriteAbaNomeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteAbaNomeCancel.Enabled = False
        Me.btnSpriteAbaNomeCancel.Image = imgVazio
        Me.btnSpriteAbaNomeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteAbaNomeCancel.Name = "btnSpriteAbaNomeCancel"
        Me.btnSpriteAbaNomeCancel.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteAbaNomeCancel.Text = "Cancelar"
        '
        'menSeparadorC2
        '
        Me.menSeparadorC2.Name = "menSeparadorC2"
        Me.menSeparadorC2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSpriteInclui
        '
        Me.btnSpriteInclui.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteInclui.Image = imgVazio
        Me.btnSpriteInclui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteInclui.Name = "btnSpriteInclui"
        Me.btnSpriteInclui.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteInclui.Text = "Novo sprite"
        '
        'btnSpriteExclui
        '
        Me.btnSpriteExclui.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteExclui.Image = imgVazio
        Me.btnSpriteExclui.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteExclui.Name = "btnSpriteExclui"
        Me.btnSpriteExclui.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteExclui.Text = "Apagar"
        Me.btnSpriteExclui.ToolTipText = "Apagar os sprites selecionados"
        '
        'btnSpriteExcluiTudo
        '
        Me.btnSpriteExcluiTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteExcluiTudo.Image = imgVazio
        Me.btnSpriteExcluiTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteExcluiTudo.Name = "btnSpriteExcluiTudo"
        Me.btnSpriteExcluiTudo.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteExcluiTudo.Text = "Apagar todos"
        Me.btnSpriteExcluiTudo.ToolTipText = "Apagar todos os sprites desta aba"
        '
        'btnSpriteDuplica
        '
        Me.btnSpriteDuplica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteDuplica.Image = imgVazio
        Me.btnSpriteDuplica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteDuplica.Name = "btnSpriteDuplica"
        Me.btnSpriteDuplica.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteDuplica.Text = "Duplicar"
        '
        'btnSpriteMover
        '
        Me.btnSpriteMover.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteMover.Image = imgVazio
        Me.btnSpriteMover.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteMover.Name = "btnSpriteMover"
        Me.btnSpriteMover.Size = New System.Drawing.Size(29, 22)
        Me.btnSpriteMover.Text = "Mover para"
        Me.btnSpriteMover.ToolTipText = "Mover os sprites para outra aba"
        '
        'btnSpriteSubir
        '
        Me.btnSpriteSubir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteSubir.Image = imgVazio
        Me.btnSpriteSubir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteSubir.Name = "btnSpriteSubir"
        Me.btnSpriteSubir.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteSubir.Text = "Subir"
        Me.btnSpriteSubir.ToolTipText = "Subir o sprite uma posição"
        '
        'btnSpriteDescer
        '
        Me.btnSpriteDescer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteDescer.Image = imgVazio
        Me.btnSpriteDescer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteDescer.Name = "btnSpriteDescer"
        Me.btnSpriteDescer.Size = New System.Drawing.Size(23, 22)
        Me.btnSpriteDescer.Text = "Descer"
        Me.btnSpriteDescer.ToolTipText = "Descer o sprite uma posição"
        '
        'menSeparadorC3
        '
        Me.menSeparadorC3.Name = "menSeparadorC3"
        Me.menSeparadorC3.Size = New System.Drawing.Size(6, 25)
        '
        'txtSpriteConst
        '
        Me.txtSpriteConst.MaxLength = 3
        Me.txtSpriteConst.Name = "txtSpriteConst"
        Me.txtSpriteConst.Size = New System.Drawing.Size(40, 25)
        Me.txtSpriteConst.TextBox.MinimumSize = Me.txtSpriteConst.Size
        Me.txtSpriteConst.ToolTipText = "Constante do sprite"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = imgVazio
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Visible = False
        '
        'tabAcessorios
        '
        Me.tabAcessorios.Controls.Add(Me.tabAcessoriosProgs)
        Me.tabAcessorios.Location = New System.Drawing.Point(4, 28)
        Me.tabAcessorios.Name = "tabAcessorios"
        Me.tabAcessorios.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcessorios.Size = New System.Drawing.Size(971, 611)
        Me.tabAcessorios.TabIndex = 2
        Me.tabAcessorios.Text = "Acessórios"
        Me.tabAcessorios.UseVisualStyleBackColor = True
        '
        'tabAcessoriosProgs
        '
        Me.tabAcessoriosProgs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabAcessoriosProgs.Controls.Add(Me.tabAcessoriosProgs0)
        Me.tabAcessoriosProgs.Controls.Add(Me.tabAcessoriosProgs1)
        Me.tabAcessoriosProgs.Controls.Add(Me.tabAcessoriosProgs2)
        Me.tabAcessoriosProgs.Controls.Add(Me.tabAcessoriosProgs3)
        Me.tabAcessoriosProgs.Location = New System.Drawing.Point(8, 8)
        Me.tabAcessoriosProgs.Name = "tabAcessoriosProgs"
        Me.tabAcessoriosProgs.Padding = New System.Drawing.Point(10, 5)
        Me.tabAcessoriosProgs.SelectedIndex = 0
        Me.tabAcessoriosProgs.Size = New System.Drawing.Size(955, 575)
        Me.tabAcessoriosProgs.TabIndex = 0
        '
        'tabAcessoriosProgs0
        '
        Me.tabAcessoriosProgs0.Controls.Add(Me.tabIntycolorLog)
        Me.tabAcessoriosProgs0.Controls.Add(Me.picIntycolorBmp)
        Me.tabAcessoriosProgs0.Controls.Add(Me.menBotoesAcessoriosIntycolor)
        Me.tabAcessoriosProgs0.Location = New System.Drawing.Point(4, 28)
        Me.tabAcessoriosProgs0.Name = "tabAcessoriosProgs0"
        Me.tabAcessoriosProgs0.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcessoriosProgs0.Size = New System.Drawing.Size(947, 540)
        Me.tabAcessoriosProgs0.TabIndex = 0
        Me.tabAcessoriosProgs0.Text = " IntyColor "
        Me.tabAcessoriosProgs0.UseVisualStyleBackColor = True
        '
        'tabIntycolorLog
        '
        Me.tabIntycolorLog.Controls.Add(Me.tabIntycolorLog1)
        Me.tabIntycolorLog.Controls.Add(Me.tabIntycolorLog2)
        Me.tabIntycolorLog.Controls.Add(Me.tabIntycolorLog3)
        Me.tabIntycolorLog.Controls.Add(Me.tabIntycolorLog4)
        Me.tabIntycolorLog.Location = New System.Drawing.Point(456, 36)
        Me.tabIntycolorLog.Name = "tabIntycolorLog"
        Me.tabIntycolorLog.Padding = New System.Drawing.Point(10, 5)
        Me.tabIntycolorLog.SelectedIndex = 0
        Me.tabIntycolorLog.Size = New System.Drawing.Size(480, 494)
        Me.tabIntycolorLog.TabIndex = 0
        '
        'tabIntycolorLog1
        '
        Me.tabIntycolorLog1.Controls.Add(Me.txtIntycolorLog1)
        Me.tabIntycolorLog1.Location = New System.Drawing.Point(4, 28)
        Me.tabIntycolorLog1.Name = "tabIntycolorLog1"
        Me.tabIntycolorLog1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIntycolorLog1.Size = New System.Drawing.Size(472, 462)
        Me.tabIntycolorLog1.TabIndex = 0
        Me.tabIntycolorLog1.Text = "Log"
        Me.tabIntycolorLog1.UseVisualStyleBackColor = True
        '
        'txtIntycolorLog1
        '
        Me.txtIntycolorLog1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIntycolorLog1.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtIntycolorLog1.Location = New System.Drawing.Point(3, 3)
        Me.txtIntycolorLog1.Multiline = True
        Me.txtIntycolorLog1.Name = "txtIntycolorLog1"
        Me.txtIntycolorLog1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtIntycolorLog1.Size = New System.Drawing.Size(100, 100)
        Me.txtIntycolorLog1.TabIndex = 0
        Me.txtIntycolorLog1.WordWrap = False
        '
        'tabIntycolorLog2
        '
        Me.tabIntycolorLog2.Controls.Add(Me.txtIntycolorLog2)
        Me.tabIntycolorLog2.Location = New System.Drawing.Point(4, 28)
        Me.tabIntycolorLog2.Name = "tabIntycolorLog2"
        Me.tabIntycolorLog2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIntycolorLog2.Size = New System.Drawing.Size(472, 462)
        Me.tabIntycolorLog2.TabIndex = 1
        Me.tabIntycolorLog2.Text = "Código"
        Me.tabIntycolorLog2.UseVisualStyleBackColor = True
        '
        'txtIntycolorLog2
        '
        Me.txtIntycolorLog2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIntycolorLog2.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtIntycolorLog2.Location = New System.Drawing.Point(3, 3)
        Me.txtIntycolorLog2.Multiline = True
        Me.txtIntycolorLog2.Name = "txtIntycolorLog2"
        Me.txtIntycolorLog2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtIntycolorLog2.Size = New System.Drawing.Size(100, 100)
        Me.txtIntycolorLog2.TabIndex = 0
        Me.txtIntycolorLog2.WordWrap = False
        '
        'tabIntycolorLog3
        '
        Me.tabIntycolorLog3.AutoScroll = True
        Me.tabIntycolorLog3.Controls.Add(Me.picIntycolorPreview)
        Me.tabIntycolorLog3.Location = New System.Drawing.Point(4, 28)
        Me.tabIntycolorLog3.Name = "tabIntycolorLog3"
        Me.tabIntycolorLog3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIntycolorLog3.Size = New System.Drawing.Size(472, 462)
        Me.tabIntycolorLog3.TabIndex = 2
        Me.tabIntycolorLog3.Text = "Prévia"
        Me.tabIntycolorLog3.UseVisualStyleBackColor = True
        '
        'picIntycolorPreview
        '
        Me.picIntycolorPreview.Location = New System.Drawing.Point(3, 3)
        Me.picIntycolorPreview.Name = "picIntycolorPreview"
        Me.picIntycolorPreview.Size = New System.Drawing.Size(320, 192)
        Me.picIntycolorPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIntycolorPreview.TabIndex = 0
        Me.picIntycolorPreview.TabStop = False
        '
        'tabIntycolorLog4
        '
        Me.tabIntycolorLog4.AutoScroll = True
        Me.tabIntycolorLog4.Controls.Add(Me.picIntycolorReport)
        Me.tabIntycolorLog4.Location = New System.Drawing.Point(4, 28)
        Me.tabIntycolorLog4.Name = "tabIntycolorLog4"
        Me.tabIntycolorLog4.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIntycolorLog4.Size = New System.Drawing.Size(472, 462)
        Me.tabIntycolorLog4.TabIndex = 3
        Me.tabIntycolorLog4.Text = "Relatório"
        Me.tabIntycolorLog4.UseVisualStyleBackColor = True
        '
        'picIntycolorReport
        '
        Me.picIntycolorReport.Location = New System.Drawing.Point(3, 3)
        Me.picIntycolorReport.Name = "picIntycolorReport"
        Me.picIntycolorReport.Size = New System.Drawing.Size(320, 192)
        Me.picIntycolorReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIntycolorReport.TabIndex = 0
        Me.picIntycolorReport.TabStop = False
        '
        'picIntycolorBmp
        '
        Me.picIntycolorBmp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIntycolorBmp.Controls.Add(Me.picIntycolorBmpGrade)
        Me.picIntycolorBmp.Location = New System.Drawing.Point(8, 36)
        Me.picIntycolorBmp.Name = "picIntycolorBmp"
        Me.picIntycolorBmp.Size = New System.Drawing.Size(440, 300)
        Me.picIntycolorBmp.TabIndex = 1
        Me.picIntycolorBmp.TabStop = False
        '
        'picIntycolorBmpGrade
        '
        Me.picIntycolorBmpGrade.BackColor = System.Drawing.Color.Transparent
        Me.picIntycolorBmpGrade.Location = New System.Drawing.Point(0, 0)
        Me.picIntycolorBmpGrade.Name = "picIntycolorBmpGrade"
        Me.picIntycolorBmpGrade.Size = New System.Drawing.Size(438, 298)
        Me.picIntycolorBmpGrade.TabIndex = 0
        Me.picIntycolorBmpGrade.TabStop = False
        Me.picIntycolorBmpGrade.Visible = False
        '
        'menBotoesAcessoriosIntycolor
        '
        Me.menBotoesAcessoriosIntycolor.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesAcessoriosIntycolor.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesAcessoriosIntycolor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnIntycolorAbrir, Me.menSeparadorI1, Me.btnIntycolorIntycolor, Me.btnIntycolorParms, Me.btnIntycolorLimpar, Me.menSeparadorI2, Me.cmbIntycolorTelaNome, Me.menSeparadorI3, Me.btnIntycolorIntycolorGrade})
        Me.menBotoesAcessoriosIntycolor.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesAcessoriosIntycolor.Name = "menBotoesAcessoriosIntycolor"
        Me.menBotoesAcessoriosIntycolor.Renderer = New CustomRenderer()
        Me.menBotoesAcessoriosIntycolor.Size = New System.Drawing.Size(941, 25)
        Me.menBotoesAcessoriosIntycolor.TabIndex = 2
        Me.menBotoesAcessoriosIntycolor.Text = "Menu"
        '
        'btnIntycolorAbrir
        '
        Me.btnIntycolorAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIntycolorAbrir.Image = imgVazio
        Me.btnIntycolorAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIntycolorAbrir.Name = "btnIntycolorAbrir"
        Me.btnIntycolorAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnIntycolorAbrir.Text = "Abrir"
        Me.btnIntycolorAbrir.ToolTipText = "Abrir uma imagem BMP"
        '
        'menSeparadorI1
        '
        Me.menSeparadorI1.Name = "menSeparadorI1"
        Me.menSeparadorI1.Size = New System.Drawing.Size(6, 25)
        '
        'btnIntycolorIntycolor
        '
        Me.btnIntycolorIntycolor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIntycolorIntycolor.Enabled = False
        Me.btnIntycolorIntycolor.Image = imgVazio
        Me.btnIntycolorIntycolor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIntycolorIntycolor.Name = "btnIntycolorIntycolor"
        Me.btnIntycolorIntycolor.Size = New System.Drawing.Size(23, 22)
        Me.btnIntycolorIntycolor.Text = "Converter"
        Me.btnIntycolorIntycolor.ToolTipText = "Converter a imagem com o IntyColor"
        '
        'btnIntycolorParms
        '
        Me.btnIntycolorParms.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIntycolorParms.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnIntycolorParmsAsm, Me.btnIntycolorParmsBas, Me.btnIntycolorParmsParms, Me.btnIntycolorParmsParmsTxt, Me.btnIntycolorParmsOffset, Me.btnIntycolorParmsOffsetTxt, Me.btnIntycolorParmsFlipX, Me.btnIntycolorParmsFlipY, Me.btnIntycolorParmsReport})
        Me.btnIntycolorParms.Enabled = False
        Me.btnIntycolorParms.Image = imgVazio
        Me.btnIntycolorParms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIntycolorParms.Name = "btnIntycolorParms"
        Me.btnIntycolorParms.Size = New System.Drawing.Size(29, 22)
        Me.btnIntycolorParms.Text = "Opções"
        '
        'btnIntycolorParmsAsm
        '
        Me.btnIntycolorParmsAsm.CheckOnClick = True
        Me.btnIntycolorParmsAsm.Name = "btnIntycolorParmsAsm"
        Me.btnIntycolorParmsAsm.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsAsm.Text = "Assembly"
        '
        'btnIntycolorParmsBas
        '
        Me.btnIntycolorParmsBas.Checked = True
        Me.btnIntycolorParmsBas.CheckOnClick = True
        Me.btnIntycolorParmsBas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnIntycolorParmsBas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnIntycolorParmsBitmap, Me.btnIntycolorParmsPrint, Me.btnIntycolorParmsStub})
        Me.btnIntycolorParmsBas.Name = "btnIntycolorParmsBas"
        Me.btnIntycolorParmsBas.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsBas.Text = "IntyBASIC (-b)"
        '
        'btnIntycolorParmsBitmap
        '
        Me.btnIntycolorParmsBitmap.CheckOnClick = True
        Me.btnIntycolorParmsBitmap.Name = "btnIntycolorParmsBitmap"
        Me.btnIntycolorParmsBitmap.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsBitmap.Text = "Bitmap (-i)"
        '
        'btnIntycolorParmsPrint
        '
        Me.btnIntycolorParmsPrint.CheckOnClick = True
        Me.btnIntycolorParmsPrint.Name = "btnIntycolorParmsPrint"
        Me.btnIntycolorParmsPrint.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsPrint.Text = "PRINT (-p)"
        '
        'btnIntycolorParmsStub
        '
        Me.btnIntycolorParmsStub.CheckOnClick = True
        Me.btnIntycolorParmsStub.Name = "btnIntycolorParmsStub"
        Me.btnIntycolorParmsStub.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsStub.Text = "Sem stub (-n)"
        '
        'btnIntycolorParmsParms
        '
        Me.btnIntycolorParmsParms.Name = "btnIntycolorParmsParms"
        Me.btnIntycolorParmsParms.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsParms.Text = "Parâmetros adicionais"
        '
        'btnIntycolorParmsParmsTxt
        '
        Me.btnIntycolorParmsParmsTxt.Enabled = False
        Me.btnIntycolorParmsParmsTxt.Name = "btnIntycolorParmsParmsTxt"
        Me.btnIntycolorParmsParmsTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnIntycolorParmsOffset
        '
        Me.btnIntycolorParmsOffset.Name = "btnIntycolorParmsOffset"
        Me.btnIntycolorParmsOffset.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsOffset.Text = "Deslocamento de cartão (-o)"
        '
        'btnIntycolorParmsOffsetTxt
        '
        Me.btnIntycolorParmsOffsetTxt.Enabled = False
        Me.btnIntycolorParmsOffsetTxt.Name = "btnIntycolorParmsOffsetTxt"
        Me.btnIntycolorParmsOffsetTxt.Size = New System.Drawing.Size(120, 25)
        '
        'btnIntycolorParmsFlipX
        '
        Me.btnIntycolorParmsFlipX.CheckOnClick = True
        Me.btnIntycolorParmsFlipX.Name = "btnIntycolorParmsFlipX"
        Me.btnIntycolorParmsFlipX.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsFlipX.Text = "Espelhar X (-fx)"
        '
        'btnIntycolorParmsFlipY
        '
        Me.btnIntycolorParmsFlipY.CheckOnClick = True
        Me.btnIntycolorParmsFlipY.Name = "btnIntycolorParmsFlipY"
        Me.btnIntycolorParmsFlipY.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsFlipY.Text = "Espelhar Y (-fy)"
        '
        'btnIntycolorParmsReport
        '
        Me.btnIntycolorParmsReport.CheckOnClick = True
        Me.btnIntycolorParmsReport.Name = "btnIntycolorParmsReport"
        Me.btnIntycolorParmsReport.Size = New System.Drawing.Size(180, 22)
        Me.btnIntycolorParmsReport.Text = "Relatório (-r)"
        '
        'btnIntycolorLimpar
        '
        Me.btnIntycolorLimpar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIntycolorLimpar.Image = imgVazio
        Me.btnIntycolorLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIntycolorLimpar.Name = "btnIntycolorLimpar"
        Me.btnIntycolorLimpar.Size = New System.Drawing.Size(23, 22)
        Me.btnIntycolorLimpar.Text = "Limpar"
        '
        'menSeparadorI2
        '
        Me.menSeparadorI2.Name = "menSeparadorI2"
        Me.menSeparadorI2.Size = New System.Drawing.Size(6, 25)
        '
        'cmbIntycolorTelaNome
        '
        Me.cmbIntycolorTelaNome.Enabled = False
        Me.cmbIntycolorTelaNome.Name = "cmbIntycolorTelaNome"
        Me.cmbIntycolorTelaNome.Size = New System.Drawing.Size(121, 25)
        '
        'menSeparadorI3
        '
        Me.menSeparadorI3.Name = "menSeparadorI3"
        Me.menSeparadorI3.Size = New System.Drawing.Size(6, 25)
        '
        'btnIntycolorIntycolorGrade
        '
        Me.btnIntycolorIntycolorGrade.CheckOnClick = True
        Me.btnIntycolorIntycolorGrade.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIntycolorIntycolorGrade.Image = imgVazio
        Me.btnIntycolorIntycolorGrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIntycolorIntycolorGrade.Name = "btnIntycolorIntycolorGrade"
        Me.btnIntycolorIntycolorGrade.Size = New System.Drawing.Size(23, 22)
        Me.btnIntycolorIntycolorGrade.Text = "Grade"
        '
        'tabAcessoriosProgs1
        '
        Me.tabAcessoriosProgs1.Controls.Add(Me.tabBin2RomLog)
        Me.tabAcessoriosProgs1.Controls.Add(Me.txtBin2RomSaida)
        Me.tabAcessoriosProgs1.Controls.Add(Me.lblBin2RomSaida)
        Me.tabAcessoriosProgs1.Controls.Add(Me.txtBin2RomEntrada)
        Me.tabAcessoriosProgs1.Controls.Add(Me.lblBin2RomEntrada)
        Me.tabAcessoriosProgs1.Controls.Add(Me.menBotoesAcessoriosBin2Rom)
        Me.tabAcessoriosProgs1.Location = New System.Drawing.Point(4, 28)
        Me.tabAcessoriosProgs1.Name = "tabAcessoriosProgs1"
        Me.tabAcessoriosProgs1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcessoriosProgs1.Size = New System.Drawing.Size(947, 540)
        Me.tabAcessoriosProgs1.TabIndex = 1
        Me.tabAcessoriosProgs1.Text = " Bin2Rom "
        Me.tabAcessoriosProgs1.UseVisualStyleBackColor = True
        '
        'tabBin2RomLog
        '
        Me.tabBin2RomLog.Controls.Add(Me.tabBin2RomLog1)
        Me.tabBin2RomLog.Location = New System.Drawing.Point(16, 148)
        Me.tabBin2RomLog.Name = "tabBin2RomLog"
        Me.tabBin2RomLog.Padding = New System.Drawing.Point(10, 5)
        Me.tabBin2RomLog.SelectedIndex = 0
        Me.tabBin2RomLog.Size = New System.Drawing.Size(600, 300)
        Me.tabBin2RomLog.TabIndex = 0
        '
        'tabBin2RomLog1
        '
        Me.tabBin2RomLog1.Controls.Add(Me.txtBin2RomLog)
        Me.tabBin2RomLog1.Location = New System.Drawing.Point(4, 28)
        Me.tabBin2RomLog1.Name = "tabBin2RomLog1"
        Me.tabBin2RomLog1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBin2RomLog1.Size = New System.Drawing.Size(592, 268)
        Me.tabBin2RomLog1.TabIndex = 0
        Me.tabBin2RomLog1.Text = "Log"
        Me.tabBin2RomLog1.UseVisualStyleBackColor = True
        '
        'txtBin2RomLog
        '
        Me.txtBin2RomLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBin2RomLog.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtBin2RomLog.Location = New System.Drawing.Point(3, 3)
        Me.txtBin2RomLog.Multiline = True
        Me.txtBin2RomLog.Name = "txtBin2RomLog"
        Me.txtBin2RomLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBin2RomLog.Size = New System.Drawing.Size(100, 100)
        Me.txtBin2RomLog.TabIndex = 0
        Me.txtBin2RomLog.WordWrap = False
        '
        'txtBin2RomSaida
        '
        Me.txtBin2RomSaida.Location = New System.Drawing.Point(16, 114)
        Me.txtBin2RomSaida.Name = "txtBin2RomSaida"
        Me.txtBin2RomSaida.Size = New System.Drawing.Size(600, 21)
        Me.txtBin2RomSaida.TabIndex = 1
        '
        'lblBin2RomSaida
        '
        Me.lblBin2RomSaida.AutoSize = True
        Me.lblBin2RomSaida.Location = New System.Drawing.Point(16, 96)
        Me.lblBin2RomSaida.Name = "lblBin2RomSaida"
        Me.lblBin2RomSaida.Size = New System.Drawing.Size(112, 15)
        Me.lblBin2RomSaida.TabIndex = 2
        Me.lblBin2RomSaida.Text = "Arquivo de saída"
        '
        'txtBin2RomEntrada
        '
        Me.txtBin2RomEntrada.Location = New System.Drawing.Point(16, 66)
        Me.txtBin2RomEntrada.Name = "txtBin2RomEntrada"
        Me.txtBin2RomEntrada.Size = New System.Drawing.Size(600, 21)
        Me.txtBin2RomEntrada.TabIndex = 3
        '
        'lblBin2RomEntrada
        '
        Me.lblBin2RomEntrada.AutoSize = True
        Me.lblBin2RomEntrada.Location = New System.Drawing.Point(16, 48)
        Me.lblBin2RomEntrada.Name = "lblBin2RomEntrada"
        Me.lblBin2RomEntrada.Size = New System.Drawing.Size(126, 15)
        Me.lblBin2RomEntrada.TabIndex = 4
        Me.lblBin2RomEntrada.Text = "Arquivo de entrada"
        '
        'menBotoesAcessoriosBin2Rom
        '
        Me.menBotoesAcessoriosBin2Rom.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesAcessoriosBin2Rom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesAcessoriosBin2Rom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBin2RomAbrir, Me.btnBin2RomSalvar, Me.menSeparadorM1, Me.cmbBin2RomSoft})
        Me.menBotoesAcessoriosBin2Rom.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesAcessoriosBin2Rom.Name = "menBotoesAcessoriosBin2Rom"
        Me.menBotoesAcessoriosBin2Rom.Size = New System.Drawing.Size(941, 25)
        Me.menBotoesAcessoriosBin2Rom.TabIndex = 5
        Me.menBotoesAcessoriosBin2Rom.Text = "Menu"
        '
        'btnBin2RomAbrir
        '
        Me.btnBin2RomAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBin2RomAbrir.Image = imgVazio
        Me.btnBin2RomAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBin2RomAbrir.Name = "btnBin2RomAbrir"
        Me.btnBin2RomAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnBin2RomAbrir.Text = "Abrir"
        '
        'btnBin2RomSalvar
        '
        Me.btnBin2RomSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBin2RomSalvar.Image = imgVazio
        Me.btnBin2RomSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBin2RomSalvar.Name = "btnBin2RomSalvar"
        Me.btnBin2RomSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnBin2RomSalvar.Text = "Converter"
        '
        'menSeparadorM1
        '
        Me.menSeparadorM1.Name = "menSeparadorM1"
        Me.menSeparadorM1.Size = New System.Drawing.Size(6, 25)
        '
        'cmbBin2RomSoft
        '
        Me.cmbBin2RomSoft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBin2RomSoft.Items.AddRange(New Object() {"BIN to ROM", "ROM to BIN"})
        Me.cmbBin2RomSoft.Name = "cmbBin2RomSoft"
        Me.cmbBin2RomSoft.SelectedIndex = 0
        Me.cmbBin2RomSoft.Size = New System.Drawing.Size(121, 25)
        '
        'tabAcessoriosProgs2
        '
        Me.tabAcessoriosProgs2.Controls.Add(Me.tabBurgerLog)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerNojento4)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerNojento3)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerNojento2)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerNojento1)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerCucaBackup)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurgerIcones)
        Me.tabAcessoriosProgs2.Controls.Add(Me.picTelaBurger)
        Me.tabAcessoriosProgs2.Controls.Add(Me.menBotoesAcessoriosBurger)
        Me.tabAcessoriosProgs2.Location = New System.Drawing.Point(4, 28)
        Me.tabAcessoriosProgs2.Name = "tabAcessoriosProgs2"
        Me.tabAcessoriosProgs2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcessoriosProgs2.Size = New System.Drawing.Size(947, 540)
        Me.tabAcessoriosProgs2.TabIndex = 2
        Me.tabAcessoriosProgs2.Text = " BurgerTime "
        Me.tabAcessoriosProgs2.UseVisualStyleBackColor = True
        '
        'tabBurgerLog
        '
        Me.tabBurgerLog.Controls.Add(Me.tabBurgerLog1)
        Me.tabBurgerLog.Location = New System.Drawing.Point(8, 300)
        Me.tabBurgerLog.Name = "tabBurgerLog"
        Me.tabBurgerLog.Padding = New System.Drawing.Point(10, 5)
        Me.tabBurgerLog.SelectedIndex = 0
        Me.tabBurgerLog.Size = New System.Drawing.Size(680, 228)
        Me.tabBurgerLog.TabIndex = 0
        '
        'tabBurgerLog1
        '
        Me.tabBurgerLog1.Controls.Add(Me.txtBurgerLog)
        Me.tabBurgerLog1.Location = New System.Drawing.Point(4, 28)
        Me.tabBurgerLog1.Name = "tabBurgerLog1"
        Me.tabBurgerLog1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBurgerLog1.Size = New System.Drawing.Size(672, 196)
        Me.tabBurgerLog1.TabIndex = 0
        Me.tabBurgerLog1.Text = "Log"
        Me.tabBurgerLog1.UseVisualStyleBackColor = True
        '
        'txtBurgerLog
        '
        Me.txtBurgerLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBurgerLog.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtBurgerLog.Location = New System.Drawing.Point(3, 3)
        Me.txtBurgerLog.Multiline = True
        Me.txtBurgerLog.Name = "txtBurgerLog"
        Me.txtBurgerLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBurgerLog.Size = New System.Drawing.Size(100, 100)
        Me.txtBurgerLog.TabIndex = 0
        Me.txtBurgerLog.WordWrap = False
        '
        'picTelaBurgerNojento4
        '
        Me.picTelaBurgerNojento4.Location = New System.Drawing.Point(634, 210)
        Me.picTelaBurgerNojento4.Name = "picTelaBurgerNojento4"
        Me.picTelaBurgerNojento4.Size = New System.Drawing.Size(48, 48)
        Me.picTelaBurgerNojento4.TabIndex = 1
        Me.picTelaBurgerNojento4.TabStop = False
        '
        'picTelaBurgerNojento3
        '
        Me.picTelaBurgerNojento3.Location = New System.Drawing.Point(580, 210)
        Me.picTelaBurgerNojento3.Name = "picTelaBurgerNojento3"
        Me.picTelaBurgerNojento3.Size = New System.Drawing.Size(48, 48)
        Me.picTelaBurgerNojento3.TabIndex = 2
        Me.picTelaBurgerNojento3.TabStop = False
        '
        'picTelaBurgerNojento2
        '
        Me.picTelaBurgerNojento2.Location = New System.Drawing.Point(526, 210)
        Me.picTelaBurgerNojento2.Name = "picTelaBurgerNojento2"
        Me.picTelaBurgerNojento2.Size = New System.Drawing.Size(48, 48)
        Me.picTelaBurgerNojento2.TabIndex = 3
        Me.picTelaBurgerNojento2.TabStop = False
        '
        'picTelaBurgerNojento1
        '
        Me.picTelaBurgerNojento1.Location = New System.Drawing.Point(472, 210)
        Me.picTelaBurgerNojento1.Name = "picTelaBurgerNojento1"
        Me.picTelaBurgerNojento1.Size = New System.Drawing.Size(48, 48)
        Me.picTelaBurgerNojento1.TabIndex = 4
        Me.picTelaBurgerNojento1.TabStop = False
        '
        'picTelaBurgerCucaBackup
        '
        Me.picTelaBurgerCucaBackup.Location = New System.Drawing.Point(700, 210)
        Me.picTelaBurgerCucaBackup.Name = "picTelaBurgerCucaBackup"
        Me.picTelaBurgerCucaBackup.Size = New System.Drawing.Size(48, 48)
        Me.picTelaBurgerCucaBackup.TabIndex = 5
        Me.picTelaBurgerCucaBackup.TabStop = False
        Me.picTelaBurgerCucaBackup.Visible = False
        '
        'picTelaBurgerIcones
        '
        Me.picTelaBurgerIcones.BackColor = System.Drawing.Color.Black
        Me.picTelaBurgerIcones.Location = New System.Drawing.Point(472, 36)
        Me.picTelaBurgerIcones.Name = "picTelaBurgerIcones"
        Me.picTelaBurgerIcones.Size = New System.Drawing.Size(216, 162)
        Me.picTelaBurgerIcones.TabIndex = 6
        Me.picTelaBurgerIcones.TabStop = False
        Me.picTelaBurgerIcones.Tag = ""
        '
        'picTelaBurger
        '
        Me.picTelaBurger.BackColor = System.Drawing.Color.Black
        Me.picTelaBurger.Controls.Add(Me.picTelaBurgerCuca)
        Me.picTelaBurger.Location = New System.Drawing.Point(8, 36)
        Me.picTelaBurger.Name = "picTelaBurger"
        Me.picTelaBurger.Size = New System.Drawing.Size(450, 250)
        Me.picTelaBurger.TabIndex = 7
        Me.picTelaBurger.TabStop = False
        Me.picTelaBurger.Tag = "0;0"
        '
        'picTelaBurgerCuca
        '
        Me.picTelaBurgerCuca.BackColor = System.Drawing.Color.Transparent
        Me.picTelaBurgerCuca.Controls.Add(Me.picTelaBurgerGrade)
        Me.picTelaBurgerCuca.Location = New System.Drawing.Point(0, 0)
        Me.picTelaBurgerCuca.Name = "picTelaBurgerCuca"
        Me.picTelaBurgerCuca.Size = New System.Drawing.Size(450, 250)
        Me.picTelaBurgerCuca.TabIndex = 0
        Me.picTelaBurgerCuca.TabStop = False
        '
        'picTelaBurgerGrade
        '
        Me.picTelaBurgerGrade.BackColor = System.Drawing.Color.Transparent
        Me.picTelaBurgerGrade.Location = New System.Drawing.Point(0, 0)
        Me.picTelaBurgerGrade.Name = "picTelaBurgerGrade"
        Me.picTelaBurgerGrade.Size = New System.Drawing.Size(450, 250)
        Me.picTelaBurgerGrade.TabIndex = 0
        Me.picTelaBurgerGrade.TabStop = False
        Me.picTelaBurgerGrade.Visible = False
        '
        'menBotoesAcessoriosBurger
        '
        Me.menBotoesAcessoriosBurger.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesAcessoriosBurger.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesAcessoriosBurger.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBurgerNovo, Me.btnBurgerAbrir, Me.btnBurgerPadrao, Me.btnBurgerSalvar, Me.btnBurgerSalvarComo, Me.menSeparadorH1, Me.txtTelaBurgerArquivo, Me.menSeparadorH2, Me.cmbTelaBurgerNome, Me.btnBurgerTelaAtalho, Me.btnBurgerGrade, Me.menSeparadorH3, Me.btnBurgerLimpar, Me.btnBurgerLimparTudo, Me.menSeparadorH4, Me.btnBurgerTestar, Me.btnBurgerExportar, Me.menSeparadorH5, Me.btnBurgerExtrair})
        Me.menBotoesAcessoriosBurger.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesAcessoriosBurger.Name = "menBotoesAcessoriosBurger"
        Me.menBotoesAcessoriosBurger.Renderer = New CustomRenderer()
        Me.menBotoesAcessoriosBurger.Size = New System.Drawing.Size(941, 25)
        Me.menBotoesAcessoriosBurger.TabIndex = 8
        Me.menBotoesAcessoriosBurger.Text = "Menu"
        '
        'btnBurgerNovo
        '
        Me.btnBurgerNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerNovo.Image = imgVazio
        Me.btnBurgerNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerNovo.Name = "btnBurgerNovo"
        Me.btnBurgerNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerNovo.Text = "Novo"
        '
        'btnBurgerAbrir
        '
        Me.btnBurgerAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerAbrir.Image = imgVazio
        Me.btnBurgerAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerAbrir.Name = "btnBurgerAbrir"
        Me.btnBurgerAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerAbrir.Text = "Abrir"
        '
        'btnBurgerPadrao
        '
        Me.btnBurgerPadrao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerPadrao.Image = imgVazio
        Me.btnBurgerPadrao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerPadrao.Name = "btnBurgerPadrao"
        Me.btnBurgerPadrao.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerPadrao.Text = "Padrão"
        Me.btnBurgerPadrao.ToolTipText = "Abrir os níveis padrão"
        '
        'btnBurgerSalvar
        '
        Me.btnBurgerSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerSalvar.Image = imgVazio
        Me.btnBurgerSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerSalvar.Name = "btnBurgerSalvar"
        Me.btnBurgerSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerSalvar.Text = "Salvar"
        '
        'btnBurgerSalvarComo
        '
        Me.btnBurgerSalvarComo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerSalvarComo.Image = imgVazio
        Me.btnBurgerSalvarComo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerSalvarComo.Name = "btnBurgerSalvarComo"
        Me.btnBurgerSalvarComo.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerSalvarComo.Text = "Salvar como"
        '
        'menSeparadorH1
        '
        Me.menSeparadorH1.Name = "menSeparadorH1"
        Me.menSeparadorH1.Size = New System.Drawing.Size(6, 25)
        '
        'txtTelaBurgerArquivo
        '
        Me.txtTelaBurgerArquivo.Name = "txtTelaBurgerArquivo"
        Me.txtTelaBurgerArquivo.ReadOnly = True
        Me.txtTelaBurgerArquivo.Size = New System.Drawing.Size(150, 25)
        Me.txtTelaBurgerArquivo.TextBox.MinimumSize = Me.txtTelaBurgerArquivo.Size
        Me.txtTelaBurgerArquivo.Tag = ""
        '
        'menSeparadorH2
        '
        Me.menSeparadorH2.Name = "menSeparadorH2"
        Me.menSeparadorH2.Size = New System.Drawing.Size(6, 25)
        '
        'cmbTelaBurgerNome
        '
        Me.cmbTelaBurgerNome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelaBurgerNome.Items.AddRange(New Object() {"Tela 1", "Tela 2", "Tela 3", "Tela 4", "Tela 5", "Tela 6", "Tela 7", "Tela 8"})
        Me.cmbTelaBurgerNome.Name = "cmbTelaBurgerNome"
        Me.cmbTelaBurgerNome.Size = New System.Drawing.Size(80, 25)
        '
        'btnBurgerTelaAtalho
        '
        Me.btnBurgerTelaAtalho.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerTelaAtalho.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBurgerTelaAtalho1, Me.btnBurgerTelaAtalho2, Me.btnBurgerTelaAtalho3, Me.btnBurgerTelaAtalho4, Me.btnBurgerTelaAtalho5, Me.btnBurgerTelaAtalho6, Me.btnBurgerTelaAtalho7})
        Me.btnBurgerTelaAtalho.Image = imgVazio
        Me.btnBurgerTelaAtalho.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerTelaAtalho.Name = "btnBurgerTelaAtalho"
        Me.btnBurgerTelaAtalho.Size = New System.Drawing.Size(29, 22)
        Me.btnBurgerTelaAtalho.Tag = "0;0;0;0;0;0;0;0"
        Me.btnBurgerTelaAtalho.Text = "Layout padrão"
        '
        'btnBurgerTelaAtalho1
        '
        Me.btnBurgerTelaAtalho1.CheckOnClick = True
        Me.btnBurgerTelaAtalho1.Name = "btnBurgerTelaAtalho1"
        Me.btnBurgerTelaAtalho1.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho1.Text = "Tela 1"
        '
        'btnBurgerTelaAtalho2
        '
        Me.btnBurgerTelaAtalho2.CheckOnClick = True
        Me.btnBurgerTelaAtalho2.Name = "btnBurgerTelaAtalho2"
        Me.btnBurgerTelaAtalho2.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho2.Text = "Tela 2"
        '
        'btnBurgerTelaAtalho3
        '
        Me.btnBurgerTelaAtalho3.CheckOnClick = True
        Me.btnBurgerTelaAtalho3.Name = "btnBurgerTelaAtalho3"
        Me.btnBurgerTelaAtalho3.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho3.Text = "Tela 3"
        '
        'btnBurgerTelaAtalho4
        '
        Me.btnBurgerTelaAtalho4.CheckOnClick = True
        Me.btnBurgerTelaAtalho4.Name = "btnBurgerTelaAtalho4"
        Me.btnBurgerTelaAtalho4.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho4.Text = "Tela 4"
        '
        'btnBurgerTelaAtalho5
        '
        Me.btnBurgerTelaAtalho5.CheckOnClick = True
        Me.btnBurgerTelaAtalho5.Name = "btnBurgerTelaAtalho5"
        Me.btnBurgerTelaAtalho5.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho5.Text = "Tela 5"
        '
        'btnBurgerTelaAtalho6
        '
        Me.btnBurgerTelaAtalho6.CheckOnClick = True
        Me.btnBurgerTelaAtalho6.Name = "btnBurgerTelaAtalho6"
        Me.btnBurgerTelaAtalho6.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho6.Text = "Tela 6"
        '
        'btnBurgerTelaAtalho7
        '
        Me.btnBurgerTelaAtalho7.CheckOnClick = True
        Me.btnBurgerTelaAtalho7.Name = "btnBurgerTelaAtalho7"
        Me.btnBurgerTelaAtalho7.Size = New System.Drawing.Size(180, 22)
        Me.btnBurgerTelaAtalho7.Text = "Tela 7"
        '
        'btnBurgerGrade
        '
        Me.btnBurgerGrade.CheckOnClick = True
        Me.btnBurgerGrade.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerGrade.Image = imgVazio
        Me.btnBurgerGrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerGrade.Name = "btnBurgerGrade"
        Me.btnBurgerGrade.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerGrade.Text = "Grade"
        '
        'menSeparadorH3
        '
        Me.menSeparadorH3.Name = "menSeparadorH3"
        Me.menSeparadorH3.Size = New System.Drawing.Size(6, 25)
        '
        'btnBurgerLimpar
        '
        Me.btnBurgerLimpar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerLimpar.Image = imgVazio
        Me.btnBurgerLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerLimpar.Name = "btnBurgerLimpar"
        Me.btnBurgerLimpar.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerLimpar.Text = "Limpar"
        Me.btnBurgerLimpar.ToolTipText = "Limpar esta tela"
        '
        'btnBurgerLimparTudo
        '
        Me.btnBurgerLimparTudo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerLimparTudo.Image = imgVazio
        Me.btnBurgerLimparTudo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerLimparTudo.Name = "btnBurgerLimparTudo"
        Me.btnBurgerLimparTudo.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerLimparTudo.Text = "Limpar tudo"
        '
        'menSeparadorH4
        '
        Me.menSeparadorH4.Name = "menSeparadorH4"
        Me.menSeparadorH4.Size = New System.Drawing.Size(6, 25)
        '
        'btnBurgerTestar
        '
        Me.btnBurgerTestar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerTestar.Image = imgVazio
        Me.btnBurgerTestar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerTestar.Name = "btnBurgerTestar"
        Me.btnBurgerTestar.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerTestar.Text = "Testar"
        Me.btnBurgerTestar.ToolTipText = "Gerar o jogo com os níveis e executá-lo no jzIntv"
        '
        'btnBurgerExportar
        '
        Me.btnBurgerExportar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerExportar.Image = imgVazio
        Me.btnBurgerExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerExportar.Name = "btnBurgerExportar"
        Me.btnBurgerExportar.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerExportar.Text = "Exportar"
        Me.btnBurgerExportar.ToolTipText = "Salvar o jogo com estes níveis"
        '
        'menSeparadorH5
        '
        Me.menSeparadorH5.Name = "menSeparadorH5"
        Me.menSeparadorH5.Size = New System.Drawing.Size(6, 25)
        '
        'btnBurgerExtrair
        '
        Me.btnBurgerExtrair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBurgerExtrair.Image = imgVazio
        Me.btnBurgerExtrair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBurgerExtrair.Name = "btnBurgerExtrair"
        Me.btnBurgerExtrair.Size = New System.Drawing.Size(23, 22)
        Me.btnBurgerExtrair.Text = "Extrair"
        Me.btnBurgerExtrair.ToolTipText = "Ler os níveis de uma ROM do BurgerTime"
        '
        'tabAcessoriosProgs3
        '
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvParmsAdc)
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvAcessorios)
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvModo)
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvPaleta)
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvCache)
        Me.tabAcessoriosProgs3.Controls.Add(Me.grpJzIntvRes)
        Me.tabAcessoriosProgs3.Controls.Add(Me.menBotoesAcessoriosJzIntv)
        Me.tabAcessoriosProgs3.Location = New System.Drawing.Point(4, 28)
        Me.tabAcessoriosProgs3.Name = "tabAcessoriosProgs3"
        Me.tabAcessoriosProgs3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAcessoriosProgs3.Size = New System.Drawing.Size(947, 540)
        Me.tabAcessoriosProgs3.TabIndex = 3
        Me.tabAcessoriosProgs3.Text = " jzIntv "
        Me.tabAcessoriosProgs3.UseVisualStyleBackColor = True
        '
        'grpJzIntvParmsAdc
        '
        Me.grpJzIntvParmsAdc.Controls.Add(Me.txtJzIntvParmsAdc)
        Me.grpJzIntvParmsAdc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvParmsAdc.Location = New System.Drawing.Point(560, 192)
        Me.grpJzIntvParmsAdc.Name = "grpJzIntvParmsAdc"
        Me.grpJzIntvParmsAdc.Size = New System.Drawing.Size(360, 64)
        Me.grpJzIntvParmsAdc.TabIndex = 0
        Me.grpJzIntvParmsAdc.TabStop = False
        Me.grpJzIntvParmsAdc.Text = "Parâmetros adicionais"
        '
        'txtJzIntvParmsAdc
        '
        Me.txtJzIntvParmsAdc.Location = New System.Drawing.Point(16, 28)
        Me.txtJzIntvParmsAdc.Name = "txtJzIntvParmsAdc"
        Me.txtJzIntvParmsAdc.Size = New System.Drawing.Size(328, 21)
        Me.txtJzIntvParmsAdc.TabIndex = 0
        '
        'grpJzIntvAcessorios
        '
        Me.grpJzIntvAcessorios.Controls.Add(Me.chkJzIntvKbdHack)
        Me.grpJzIntvAcessorios.Controls.Add(Me.chkJzIntvECS)
        Me.grpJzIntvAcessorios.Controls.Add(Me.chkJzIntvVoice)
        Me.grpJzIntvAcessorios.Controls.Add(Me.chkJzIntvSom)
        Me.grpJzIntvAcessorios.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvAcessorios.Location = New System.Drawing.Point(560, 40)
        Me.grpJzIntvAcessorios.Name = "grpJzIntvAcessorios"
        Me.grpJzIntvAcessorios.Size = New System.Drawing.Size(200, 135)
        Me.grpJzIntvAcessorios.TabIndex = 1
        Me.grpJzIntvAcessorios.TabStop = False
        Me.grpJzIntvAcessorios.Text = "Acessórios"
        '
        'chkJzIntvKbdHack
        '
        Me.chkJzIntvKbdHack.AutoSize = True
        Me.chkJzIntvKbdHack.Location = New System.Drawing.Point(16, 96)
        Me.chkJzIntvKbdHack.Name = "chkJzIntvKbdHack"
        Me.chkJzIntvKbdHack.Size = New System.Drawing.Size(129, 19)
        Me.chkJzIntvKbdHack.TabIndex = 0
        Me.chkJzIntvKbdHack.Text = "Mapa de teclado"
        Me.chkJzIntvKbdHack.UseVisualStyleBackColor = True
        '
        'chkJzIntvECS
        '
        Me.chkJzIntvECS.AutoSize = True
        Me.chkJzIntvECS.Location = New System.Drawing.Point(16, 72)
        Me.chkJzIntvECS.Name = "chkJzIntvECS"
        Me.chkJzIntvECS.Size = New System.Drawing.Size(45, 19)
        Me.chkJzIntvECS.TabIndex = 1
        Me.chkJzIntvECS.Text = "ECS"
        Me.chkJzIntvECS.UseVisualStyleBackColor = True
        '
        'chkJzIntvVoice
        '
        Me.chkJzIntvVoice.AutoSize = True
        Me.chkJzIntvVoice.Location = New System.Drawing.Point(16, 48)
        Me.chkJzIntvVoice.Name = "chkJzIntvVoice"
        Me.chkJzIntvVoice.Size = New System.Drawing.Size(108, 19)
        Me.chkJzIntvVoice.TabIndex = 2
        Me.chkJzIntvVoice.Text = "Intellivoice"
        Me.chkJzIntvVoice.UseVisualStyleBackColor = True
        '
        'chkJzIntvSom
        '
        Me.chkJzIntvSom.AutoSize = True
        Me.chkJzIntvSom.Checked = True
        Me.chkJzIntvSom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJzIntvSom.Location = New System.Drawing.Point(16, 24)
        Me.chkJzIntvSom.Name = "chkJzIntvSom"
        Me.chkJzIntvSom.Size = New System.Drawing.Size(45, 19)
        Me.chkJzIntvSom.TabIndex = 3
        Me.chkJzIntvSom.Text = "Som"
        Me.chkJzIntvSom.UseVisualStyleBackColor = True
        '
        'grpJzIntvModo
        '
        Me.grpJzIntvModo.Controls.Add(Me.rdbJzIntvModo0)
        Me.grpJzIntvModo.Controls.Add(Me.rdbJzIntvModo1)
        Me.grpJzIntvModo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvModo.Location = New System.Drawing.Point(16, 328)
        Me.grpJzIntvModo.Name = "grpJzIntvModo"
        Me.grpJzIntvModo.Size = New System.Drawing.Size(184, 85)
        Me.grpJzIntvModo.TabIndex = 2
        Me.grpJzIntvModo.TabStop = False
        Me.grpJzIntvModo.Text = "Modo"
        '
        'rdbJzIntvModo0
        '
        Me.rdbJzIntvModo0.AutoSize = True
        Me.rdbJzIntvModo0.Checked = True
        Me.rdbJzIntvModo0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvModo0.Name = "rdbJzIntvModo0"
        Me.rdbJzIntvModo0.Size = New System.Drawing.Size(101, 19)
        Me.rdbJzIntvModo0.TabIndex = 0
        Me.rdbJzIntvModo0.TabStop = True
        Me.rdbJzIntvModo0.Text = "NTSC (60Hz)"
        Me.rdbJzIntvModo0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvModo1
        '
        Me.rdbJzIntvModo1.AutoSize = True
        Me.rdbJzIntvModo1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvModo1.Name = "rdbJzIntvModo1"
        Me.rdbJzIntvModo1.Size = New System.Drawing.Size(94, 19)
        Me.rdbJzIntvModo1.TabIndex = 1
        Me.rdbJzIntvModo1.Text = "PAL (50Hz)"
        Me.rdbJzIntvModo1.UseVisualStyleBackColor = True
        '
        'grpJzIntvPaleta
        '
        Me.grpJzIntvPaleta.Controls.Add(Me.btnJzIntvPaleta3)
        Me.grpJzIntvPaleta.Controls.Add(Me.txtJzIntvPaleta3)
        Me.grpJzIntvPaleta.Controls.Add(Me.rdbJzIntvPaleta3)
        Me.grpJzIntvPaleta.Controls.Add(Me.rdbJzIntvPaleta2)
        Me.grpJzIntvPaleta.Controls.Add(Me.rdbJzIntvPaleta0)
        Me.grpJzIntvPaleta.Controls.Add(Me.rdbJzIntvPaleta1)
        Me.grpJzIntvPaleta.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvPaleta.Location = New System.Drawing.Point(224, 192)
        Me.grpJzIntvPaleta.Name = "grpJzIntvPaleta"
        Me.grpJzIntvPaleta.Size = New System.Drawing.Size(320, 165)
        Me.grpJzIntvPaleta.TabIndex = 3
        Me.grpJzIntvPaleta.TabStop = False
        Me.grpJzIntvPaleta.Text = "Paleta de Cores"
        '
        'btnJzIntvPaleta3
        '
        Me.btnJzIntvPaleta3.Enabled = False
        Me.btnJzIntvPaleta3.Location = New System.Drawing.Point(272, 114)
        Me.btnJzIntvPaleta3.Name = "btnJzIntvPaleta3"
        Me.btnJzIntvPaleta3.Size = New System.Drawing.Size(32, 32)
        Me.btnJzIntvPaleta3.TabIndex = 0
        Me.btnJzIntvPaleta3.Text = "..."
        Me.btnJzIntvPaleta3.UseVisualStyleBackColor = True
        '
        'txtJzIntvPaleta3
        '
        Me.txtJzIntvPaleta3.Enabled = False
        Me.txtJzIntvPaleta3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtJzIntvPaleta3.Location = New System.Drawing.Point(16, 120)
        Me.txtJzIntvPaleta3.Name = "txtJzIntvPaleta3"
        Me.txtJzIntvPaleta3.ReadOnly = True
        Me.txtJzIntvPaleta3.Size = New System.Drawing.Size(248, 20)
        Me.txtJzIntvPaleta3.TabIndex = 1
        '
        'rdbJzIntvPaleta3
        '
        Me.rdbJzIntvPaleta3.AutoSize = True
        Me.rdbJzIntvPaleta3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvPaleta3.Name = "rdbJzIntvPaleta3"
        Me.rdbJzIntvPaleta3.Size = New System.Drawing.Size(115, 19)
        Me.rdbJzIntvPaleta3.TabIndex = 2
        Me.rdbJzIntvPaleta3.Text = "Personalizada"
        Me.rdbJzIntvPaleta3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta2
        '
        Me.rdbJzIntvPaleta2.AutoSize = True
        Me.rdbJzIntvPaleta2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvPaleta2.Name = "rdbJzIntvPaleta2"
        Me.rdbJzIntvPaleta2.Size = New System.Drawing.Size(45, 19)
        Me.rdbJzIntvPaleta2.TabIndex = 3
        Me.rdbJzIntvPaleta2.Text = "P&&B"
        Me.rdbJzIntvPaleta2.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta0
        '
        Me.rdbJzIntvPaleta0.AutoSize = True
        Me.rdbJzIntvPaleta0.Checked = True
        Me.rdbJzIntvPaleta0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvPaleta0.Name = "rdbJzIntvPaleta0"
        Me.rdbJzIntvPaleta0.Size = New System.Drawing.Size(101, 19)
        Me.rdbJzIntvPaleta0.TabIndex = 4
        Me.rdbJzIntvPaleta0.TabStop = True
        Me.rdbJzIntvPaleta0.Text = "jzIntv NTSC"
        Me.rdbJzIntvPaleta0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta1
        '
        Me.rdbJzIntvPaleta1.AutoSize = True
        Me.rdbJzIntvPaleta1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvPaleta1.Name = "rdbJzIntvPaleta1"
        Me.rdbJzIntvPaleta1.Size = New System.Drawing.Size(94, 19)
        Me.rdbJzIntvPaleta1.TabIndex = 5
        Me.rdbJzIntvPaleta1.Text = "jzIntv PAL"
        Me.rdbJzIntvPaleta1.UseVisualStyleBackColor = True
        '
        'grpJzIntvCache
        '
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache3)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache0)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache2)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache1)
        Me.grpJzIntvCache.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvCache.Location = New System.Drawing.Point(224, 40)
        Me.grpJzIntvCache.Name = "grpJzIntvCache"
        Me.grpJzIntvCache.Size = New System.Drawing.Size(320, 135)
        Me.grpJzIntvCache.TabIndex = 4
        Me.grpJzIntvCache.TabStop = False
        Me.grpJzIntvCache.Text = "Cache Intellicart"
        '
        'rdbJzIntvCache3
        '
        Me.rdbJzIntvCache3.AutoSize = True
        Me.rdbJzIntvCache3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvCache3.Name = "rdbJzIntvCache3"
        Me.rdbJzIntvCache3.Size = New System.Drawing.Size(87, 19)
        Me.rdbJzIntvCache3.TabIndex = 0
        Me.rdbJzIntvCache3.Text = "Sem cache"
        Me.rdbJzIntvCache3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache0
        '
        Me.rdbJzIntvCache0.AutoSize = True
        Me.rdbJzIntvCache0.Checked = True
        Me.rdbJzIntvCache0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvCache0.Name = "rdbJzIntvCache0"
        Me.rdbJzIntvCache0.Size = New System.Drawing.Size(241, 19)
        Me.rdbJzIntvCache0.TabIndex = 1
        Me.rdbJzIntvCache0.TabStop = True
        Me.rdbJzIntvCache0.Text = "Cache da memória com bankswitch"
        Me.rdbJzIntvCache0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache2
        '
        Me.rdbJzIntvCache2.AutoSize = True
        Me.rdbJzIntvCache2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvCache2.Name = "rdbJzIntvCache2"
        Me.rdbJzIntvCache2.Size = New System.Drawing.Size(276, 19)
        Me.rdbJzIntvCache2.TabIndex = 2
        Me.rdbJzIntvCache2.Text = "Só memória de leitura sem bankswitch"
        Me.rdbJzIntvCache2.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache1
        '
        Me.rdbJzIntvCache1.AutoSize = True
        Me.rdbJzIntvCache1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvCache1.Name = "rdbJzIntvCache1"
        Me.rdbJzIntvCache1.Size = New System.Drawing.Size(269, 19)
        Me.rdbJzIntvCache1.TabIndex = 3
        Me.rdbJzIntvCache1.Text = "Sem cache da memória com bankswitch"
        Me.rdbJzIntvCache1.UseVisualStyleBackColor = True
        '
        'grpJzIntvRes
        '
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes7)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes6)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes0)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes5)
        Me.grpJzIntvRes.Controls.Add(Me.chkJzIntvFullscreen)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes4)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes1)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes3)
        Me.grpJzIntvRes.Controls.Add(Me.rdbJzIntvRes2)
        Me.grpJzIntvRes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvRes.Location = New System.Drawing.Point(16, 40)
        Me.grpJzIntvRes.Name = "grpJzIntvRes"
        Me.grpJzIntvRes.Size = New System.Drawing.Size(184, 270)
        Me.grpJzIntvRes.TabIndex = 5
        Me.grpJzIntvRes.TabStop = False
        Me.grpJzIntvRes.Text = "Resolução"
        '
        'rdbJzIntvRes7
        '
        Me.rdbJzIntvRes7.AutoSize = True
        Me.rdbJzIntvRes7.Location = New System.Drawing.Point(16, 192)
        Me.rdbJzIntvRes7.Name = "rdbJzIntvRes7"
        Me.rdbJzIntvRes7.Size = New System.Drawing.Size(157, 19)
        Me.rdbJzIntvRes7.TabIndex = 0
        Me.rdbJzIntvRes7.Text = "3280x1200 - 32 bits"
        Me.rdbJzIntvRes7.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes6
        '
        Me.rdbJzIntvRes6.AutoSize = True
        Me.rdbJzIntvRes6.Location = New System.Drawing.Point(16, 168)
        Me.rdbJzIntvRes6.Name = "rdbJzIntvRes6"
        Me.rdbJzIntvRes6.Size = New System.Drawing.Size(157, 19)
        Me.rdbJzIntvRes6.TabIndex = 1
        Me.rdbJzIntvRes6.Text = "1600x1200 - 32 bits"
        Me.rdbJzIntvRes6.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes0
        '
        Me.rdbJzIntvRes0.AutoSize = True
        Me.rdbJzIntvRes0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvRes0.Name = "rdbJzIntvRes0"
        Me.rdbJzIntvRes0.Size = New System.Drawing.Size(136, 19)
        Me.rdbJzIntvRes0.TabIndex = 2
        Me.rdbJzIntvRes0.Text = "320x200 - 8 bits"
        Me.rdbJzIntvRes0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes5
        '
        Me.rdbJzIntvRes5.AutoSize = True
        Me.rdbJzIntvRes5.Location = New System.Drawing.Point(16, 144)
        Me.rdbJzIntvRes5.Name = "rdbJzIntvRes5"
        Me.rdbJzIntvRes5.Size = New System.Drawing.Size(143, 19)
        Me.rdbJzIntvRes5.TabIndex = 3
        Me.rdbJzIntvRes5.Text = "800x400 - 16 bits"
        Me.rdbJzIntvRes5.UseVisualStyleBackColor = True
        '
        'chkJzIntvFullscreen
        '
        Me.chkJzIntvFullscreen.AutoSize = True
        Me.chkJzIntvFullscreen.Location = New System.Drawing.Point(16, 232)
        Me.chkJzIntvFullscreen.Name = "chkJzIntvFullscreen"
        Me.chkJzIntvFullscreen.Size = New System.Drawing.Size(94, 19)
        Me.chkJzIntvFullscreen.TabIndex = 4
        Me.chkJzIntvFullscreen.Text = "Tela cheia"
        Me.chkJzIntvFullscreen.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes4
        '
        Me.rdbJzIntvRes4.AutoSize = True
        Me.rdbJzIntvRes4.Location = New System.Drawing.Point(16, 120)
        Me.rdbJzIntvRes4.Name = "rdbJzIntvRes4"
        Me.rdbJzIntvRes4.Size = New System.Drawing.Size(150, 19)
        Me.rdbJzIntvRes4.TabIndex = 5
        Me.rdbJzIntvRes4.Text = "1680x1050 - 8 bits"
        Me.rdbJzIntvRes4.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes1
        '
        Me.rdbJzIntvRes1.AutoSize = True
        Me.rdbJzIntvRes1.Checked = True
        Me.rdbJzIntvRes1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvRes1.Name = "rdbJzIntvRes1"
        Me.rdbJzIntvRes1.Size = New System.Drawing.Size(136, 19)
        Me.rdbJzIntvRes1.TabIndex = 6
        Me.rdbJzIntvRes1.TabStop = True
        Me.rdbJzIntvRes1.Text = "640x480 - 8 bits"
        Me.rdbJzIntvRes1.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes3
        '
        Me.rdbJzIntvRes3.AutoSize = True
        Me.rdbJzIntvRes3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvRes3.Name = "rdbJzIntvRes3"
        Me.rdbJzIntvRes3.Size = New System.Drawing.Size(143, 19)
        Me.rdbJzIntvRes3.TabIndex = 7
        Me.rdbJzIntvRes3.Text = "1024x768 - 8 bits"
        Me.rdbJzIntvRes3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes2
        '
        Me.rdbJzIntvRes2.AutoSize = True
        Me.rdbJzIntvRes2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvRes2.Name = "rdbJzIntvRes2"
        Me.rdbJzIntvRes2.Size = New System.Drawing.Size(143, 19)
        Me.rdbJzIntvRes2.TabIndex = 8
        Me.rdbJzIntvRes2.Text = "320x240 - 16 bits"
        Me.rdbJzIntvRes2.UseVisualStyleBackColor = True
        '
        'menBotoesAcessoriosJzIntv
        '
        Me.menBotoesAcessoriosJzIntv.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesAcessoriosJzIntv.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesAcessoriosJzIntv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnJzIntvAbrir, Me.btnJzIntvLimpar, Me.menSeparadorJ1, Me.btnJzIntvTestar, Me.btnJzIntvDebug, Me.lblJzIntvTestar})
        Me.menBotoesAcessoriosJzIntv.Location = New System.Drawing.Point(3, 3)
        Me.menBotoesAcessoriosJzIntv.Name = "menBotoesAcessoriosJzIntv"
        Me.menBotoesAcessoriosJzIntv.Size = New System.Drawing.Size(941, 25)
        Me.menBotoesAcessoriosJzIntv.TabIndex = 6
        Me.menBotoesAcessoriosJzIntv.Text = "Menu"
        '
        'btnJzIntvAbrir
        '
        Me.btnJzIntvAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnJzIntvAbrir.Image = imgVazio
        Me.btnJzIntvAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJzIntvAbrir.Name = "btnJzIntvAbrir"
        Me.btnJzIntvAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnJzIntvAbrir.Text = "Abrir"
        Me.btnJzIntvAbrir.ToolTipText = "Abrir uma ROM"
        '
        'btnJzIntvLimpar
        '
        Me.btnJzIntvLimpar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnJzIntvLimpar.Image = imgVazio
        Me.btnJzIntvLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJzIntvLimpar.Name = "btnJzIntvLimpar"
        Me.btnJzIntvLimpar.Size = New System.Drawing.Size(23, 22)
        Me.btnJzIntvLimpar.Text = "Limpar"
        '
        'menSeparadorJ1
        '
        Me.menSeparadorJ1.Name = "menSeparadorJ1"
        Me.menSeparadorJ1.Size = New System.Drawing.Size(6, 25)
        '
        'btnJzIntvTestar
        '
        Me.btnJzIntvTestar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnJzIntvTestar.Enabled = False
        Me.btnJzIntvTestar.Image = imgVazio
        Me.btnJzIntvTestar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJzIntvTestar.Name = "btnJzIntvTestar"
        Me.btnJzIntvTestar.Size = New System.Drawing.Size(23, 22)
        Me.btnJzIntvTestar.Text = "Executar"
        '
        'btnJzIntvDebug
        '
        Me.btnJzIntvDebug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnJzIntvDebug.Enabled = False
        Me.btnJzIntvDebug.Image = imgVazio
        Me.btnJzIntvDebug.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJzIntvDebug.Name = "btnJzIntvDebug"
        Me.btnJzIntvDebug.Size = New System.Drawing.Size(23, 22)
        Me.btnJzIntvDebug.Tag = ""
        Me.btnJzIntvDebug.Text = "Depurar"
        '
        'lblJzIntvTestar
        '
        Me.lblJzIntvTestar.Name = "lblJzIntvTestar"
        Me.lblJzIntvTestar.Size = New System.Drawing.Size(0, 22)
        '
        'menBotoesPrincipal
        '
        Me.menBotoesPrincipal.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesPrincipal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMenuNovo, Me.btnMenuAbrir, Me.btnMenuSalvar, Me.btnMenuSalvarComo, Me.menSeparadorA1, Me.btnMenuConfig, Me.btnMenuAjuda, Me.btnMenuSobre})
        Me.menBotoesPrincipal.Location = New System.Drawing.Point(0, 24)
        Me.menBotoesPrincipal.Name = "menBotoesPrincipal"
        Me.menBotoesPrincipal.Size = New System.Drawing.Size(1008, 25)
        Me.menBotoesPrincipal.TabIndex = 4
        Me.menBotoesPrincipal.Text = "Menu"
        '
        'btnMenuNovo
        '
        Me.btnMenuNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuNovo.Image = imgVazio
        Me.btnMenuNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuNovo.Name = "btnMenuNovo"
        Me.btnMenuNovo.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuNovo.Text = "Novo"
        Me.btnMenuNovo.ToolTipText = "Novo projeto"
        '
        'btnMenuAbrir
        '
        Me.btnMenuAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuAbrir.Image = imgVazio
        Me.btnMenuAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuAbrir.Name = "btnMenuAbrir"
        Me.btnMenuAbrir.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuAbrir.Text = "Abrir"
        Me.btnMenuAbrir.ToolTipText = "Abrir projeto"
        '
        'btnMenuSalvar
        '
        Me.btnMenuSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuSalvar.Image = imgVazio
        Me.btnMenuSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuSalvar.Name = "btnMenuSalvar"
        Me.btnMenuSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuSalvar.Text = "Salvar"
        Me.btnMenuSalvar.ToolTipText = "Salvar projeto"
        '
        'btnMenuSalvarComo
        '
        Me.btnMenuSalvarComo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuSalvarComo.Image = imgVazio
        Me.btnMenuSalvarComo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuSalvarComo.Name = "btnMenuSalvarComo"
        Me.btnMenuSalvarComo.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuSalvarComo.Text = "Salvar como"
        Me.btnMenuSalvarComo.ToolTipText = "Salvar projeto como"
        '
        'menSeparadorA1
        '
        Me.menSeparadorA1.Name = "menSeparadorA1"
        Me.menSeparadorA1.Size = New System.Drawing.Size(6, 25)
        '
        'btnMenuConfig
        '
        Me.btnMenuConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuConfig.Image = imgVazio
        Me.btnMenuConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuConfig.Name = "btnMenuConfig"
        Me.btnMenuConfig.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuConfig.Text = "Configurações"
        '
        'btnMenuAjuda
        '
        Me.btnMenuAjuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMenuAjudaInToolBR, Me.btnMenuAjudaInToolEN, Me.btnMenuAjudaBasicEN, Me.btnMenuAjudaConstants})
        Me.btnMenuAjuda.Image = imgVazio
        Me.btnMenuAjuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuAjuda.Name = "btnMenuAjuda"
        Me.btnMenuAjuda.Size = New System.Drawing.Size(29, 22)
        Me.btnMenuAjuda.Text = "Ajuda"
        '
        'btnMenuAjudaInToolBR
        '
        Me.btnMenuAjudaInToolBR.Name = "btnMenuAjudaInToolBR"
        Me.btnMenuAjudaInToolBR.Size = New System.Drawing.Size(290, 22)
        Me.btnMenuAjudaInToolBR.Text = "Ajuda do IntelliTool (português)"
        '
        'btnMenuAjudaInToolEN
        '
        Me.btnMenuAjudaInToolEN.Name = "btnMenuAjudaInToolEN"
        Me.btnMenuAjudaInToolEN.Size = New System.Drawing.Size(290, 22)
        Me.btnMenuAjudaInToolEN.Text = "Ajuda do IntelliTool (inglês)"
        '
        'btnMenuAjudaBasicEN
        '
        Me.btnMenuAjudaBasicEN.Name = "btnMenuAjudaBasicEN"
        Me.btnMenuAjudaBasicEN.Size = New System.Drawing.Size(290, 22)
        Me.btnMenuAjudaBasicEN.Text = "Manual do IntyBASIC (inglês)"
        '
        'btnMenuAjudaConstants
        '
        Me.btnMenuAjudaConstants.Name = "btnMenuAjudaConstants"
        Me.btnMenuAjudaConstants.Size = New System.Drawing.Size(290, 22)
        Me.btnMenuAjudaConstants.Text = "Constantes do IntyBASIC"
        '
        'btnMenuSobre
        '
        Me.btnMenuSobre.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuSobre.Image = imgVazio
        Me.btnMenuSobre.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuSobre.Name = "btnMenuSobre"
        Me.btnMenuSobre.Size = New System.Drawing.Size(23, 22)
        Me.btnMenuSobre.Text = "Sobre"
        '
        'menMenu
        '
        Me.menMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menArquivo, Me.menTestar, Me.menOpcoes})
        Me.menMenu.Location = New System.Drawing.Point(0, 0)
        Me.menMenu.Name = "menMenu"
        Me.menMenu.Size = New System.Drawing.Size(1008, 24)
        Me.menMenu.TabIndex = 5
        Me.menMenu.Text = "Menu"
        '
        'menArquivo
        '
        Me.menArquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menArqProjeto, Me.menArqCodigo, Me.menArqSepara1, Me.menArqSair})
        Me.menArquivo.Name = "menArquivo"
        Me.menArquivo.Size = New System.Drawing.Size(68, 20)
        Me.menArquivo.Text = "Arquivo"
        '
        'menArqProjeto
        '
        Me.menArqProjeto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menArqProjetoNovo, Me.menArqProjetoAbrir, Me.menArqProjetoSalvar, Me.menArqProjetoSalvarComo, Me.menArqProjetoFechar, Me.menArqProjetoSeparador0})
        Me.menArqProjeto.Name = "menArqProjeto"
        Me.menArqProjeto.Size = New System.Drawing.Size(152, 22)
        Me.menArqProjeto.Text = "Projeto"
        '
        'menArqProjetoNovo
        '
        Me.menArqProjetoNovo.Name = "menArqProjetoNovo"
        Me.menArqProjetoNovo.Size = New System.Drawing.Size(180, 22)
        Me.menArqProjetoNovo.Text = "Novo projeto"
        '
        'menArqProjetoAbrir
        '
        Me.menArqProjetoAbrir.Name = "menArqProjetoAbrir"
        Me.menArqProjetoAbrir.Size = New System.Drawing.Size(180, 22)
        Me.menArqProjetoAbrir.Text = "Abrir projeto..."
        '
        'menArqProjetoSalvar
        '
        Me.menArqProjetoSalvar.Name = "menArqProjetoSalvar"
        Me.menArqProjetoSalvar.Size = New System.Drawing.Size(180, 22)
        Me.menArqProjetoSalvar.Text = "Salvar projeto"
        '
        'menArqProjetoSalvarComo
        '
        Me.menArqProjetoSalvarComo.Name = "menArqProjetoSalvarComo"
        Me.menArqProjetoSalvarComo.Size = New System.Drawing.Size(180, 22)
        Me.menArqProjetoSalvarComo.Text = "Salvar projeto como..."
        '
        'menArqProjetoFechar
        '
        Me.menArqProjetoFechar.Name = "menArqProjetoFechar"
        Me.menArqProjetoFechar.Size = New System.Drawing.Size(180, 22)
        Me.menArqProjetoFechar.Text = "Fechar projeto"
        '
        'menArqProjetoSeparador0
        '
        Me.menArqProjetoSeparador0.Name = "menArqProjetoSeparador0"
        Me.menArqProjetoSeparador0.Size = New System.Drawing.Size(177, 6)
        '
        'menArqCodigo
        '
        Me.menArqCodigo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menArqNovo, Me.menArqAbrir, Me.menArqSalvar, Me.menArqSalvarComo, Me.menArqFechar, Me.menArqSeparador0})
        Me.menArqCodigo.Name = "menArqCodigo"
        Me.menArqCodigo.Size = New System.Drawing.Size(152, 22)
        Me.menArqCodigo.Text = "Código"
        '
        'menArqNovo
        '
        Me.menArqNovo.Name = "menArqNovo"
        Me.menArqNovo.Size = New System.Drawing.Size(180, 22)
        Me.menArqNovo.Text = "Novo código"
        '
        'menArqAbrir
        '
        Me.menArqAbrir.Name = "menArqAbrir"
        Me.menArqAbrir.Size = New System.Drawing.Size(180, 22)
        Me.menArqAbrir.Text = "Abrir código..."
        '
        'menArqSalvar
        '
        Me.menArqSalvar.Name = "menArqSalvar"
        Me.menArqSalvar.Size = New System.Drawing.Size(180, 22)
        Me.menArqSalvar.Text = "Salvar código"
        '
        'menArqSalvarComo
        '
        Me.menArqSalvarComo.Name = "menArqSalvarComo"
        Me.menArqSalvarComo.Size = New System.Drawing.Size(180, 22)
        Me.menArqSalvarComo.Text = "Salvar código como..."
        '
        'menArqFechar
        '
        Me.menArqFechar.Name = "menArqFechar"
        Me.menArqFechar.Size = New System.Drawing.Size(180, 22)
        Me.menArqFechar.Text = "Fechar código"
        '
        'menArqSeparador0
        '
        Me.menArqSeparador0.Name = "menArqSeparador0"
        Me.menArqSeparador0.Size = New System.Drawing.Size(177, 6)
        '
        'menArqSepara1
        '
        Me.menArqSepara1.Name = "menArqSepara1"
        Me.menArqSepara1.Size = New System.Drawing.Size(149, 6)
        '
        'menArqSair
        '
        Me.menArqSair.Name = "menArqSair"
        Me.menArqSair.Size = New System.Drawing.Size(152, 22)
        Me.menArqSair.Text = "Sair"
        '
        'menTestar
        '
        Me.menTestar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menTestarNormal, Me.menTestarDebug})
        Me.menTestar.Name = "menTestar"
        Me.menTestar.Size = New System.Drawing.Size(61, 20)
        Me.menTestar.Text = "Testar"
        '
        'menTestarNormal
        '
        Me.menTestarNormal.Name = "menTestarNormal"
        Me.menTestarNormal.Size = New System.Drawing.Size(152, 22)
        Me.menTestarNormal.Text = "Executar"
        '
        'menTestarDebug
        '
        Me.menTestarDebug.Name = "menTestarDebug"
        Me.menTestarDebug.Size = New System.Drawing.Size(152, 22)
        Me.menTestarDebug.Text = "Depurar"
        '
        'menOpcoes
        '
        Me.menOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menOpcoesConfig, Me.menOpcoesAjuda, Me.menOpcoesSobre})
        Me.menOpcoes.Name = "menOpcoes"
        Me.menOpcoes.Size = New System.Drawing.Size(61, 20)
        Me.menOpcoes.Text = "Opções"
        '
        'menOpcoesConfig
        '
        Me.menOpcoesConfig.Name = "menOpcoesConfig"
        Me.menOpcoesConfig.Size = New System.Drawing.Size(180, 22)
        Me.menOpcoesConfig.Text = "Configurações..."
        '
        'menOpcoesAjuda
        '
        Me.menOpcoesAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menOpcoesAjudaInToolBR, Me.menOpcoesAjudaInToolEN, Me.menOpcoesAjudaBasicEN, Me.menOpcoesAjudaConstants})
        Me.menOpcoesAjuda.Name = "menOpcoesAjuda"
        Me.menOpcoesAjuda.Size = New System.Drawing.Size(180, 22)
        Me.menOpcoesAjuda.Text = "Ajuda"
        '
        'menOpcoesAjudaInToolBR
        '
        Me.menOpcoesAjudaInToolBR.Name = "menOpcoesAjudaInToolBR"
        Me.menOpcoesAjudaInToolBR.Size = New System.Drawing.Size(290, 22)
        Me.menOpcoesAjudaInToolBR.Text = "Ajuda do IntelliTool (português)"
        '
        'menOpcoesAjudaInToolEN
        '
        Me.menOpcoesAjudaInToolEN.Name = "menOpcoesAjudaInToolEN"
        Me.menOpcoesAjudaInToolEN.Size = New System.Drawing.Size(290, 22)
        Me.menOpcoesAjudaInToolEN.Text = "Ajuda do IntelliTool (inglês)"
        '
        'menOpcoesAjudaBasicEN
        '
        Me.menOpcoesAjudaBasicEN.Name = "menOpcoesAjudaBasicEN"
        Me.menOpcoesAjudaBasicEN.Size = New System.Drawing.Size(290, 22)
        Me.menOpcoesAjudaBasicEN.Text = "Manual do IntyBASIC (inglês)"
        '
        'menOpcoesAjudaConstants
        '
        Me.menOpcoesAjudaConstants.Name = "menOpcoesAjudaConstants"
        Me.menOpcoesAjudaConstants.Size = New System.Drawing.Size(290, 22)
        Me.menOpcoesAjudaConstants.Text = "Constantes do IntyBASIC"
        '
        'menOpcoesSobre
        '
        Me.menOpcoesSobre.Name = "menOpcoesSobre"
        Me.menOpcoesSobre.Size = New System.Drawing.Size(180, 22)
        Me.menOpcoesSobre.Text = "Sobre..."
        '
        'lstParms
        '
        Me.lstParms.FormattingEnabled = True
        Me.lstParms.ItemHeight = 15
        Me.lstParms.Items.AddRange(New Object() {"Idioma;0", "Geral;1;1;1;0;0;0;1;0;0", "Cores;0;16744576;2763429;16711935;16711680;32768;11119017;65535;255;33023;16776960;65408;12632256", "jzIntv;1;0;0;0;0;"})
        Me.lstParms.Location = New System.Drawing.Point(0, 700)
        Me.lstParms.Name = "lstParms"
        Me.lstParms.Size = New System.Drawing.Size(24, 19)
        Me.lstParms.TabIndex = 6
        Me.lstParms.Visible = False
        '
        'lstMsgs
        '
        Me.lstMsgs.FormattingEnabled = True
        Me.lstMsgs.ItemHeight = 15
        Me.lstMsgs.Location = New System.Drawing.Point(24, 700)
        Me.lstMsgs.Name = "lstMsgs"
        Me.lstMsgs.Size = New System.Drawing.Size(24, 19)
        Me.lstMsgs.TabIndex = 7
        Me.lstMsgs.Visible = False
        '
        'lstHelp
        '
        Me.lstHelp.FormattingEnabled = True
        Me.lstHelp.ItemHeight = 15
        Me.lstHelp.Location = New System.Drawing.Point(48, 700)
        Me.lstHelp.Name = "lstHelp"
        Me.lstHelp.Size = New System.Drawing.Size(24, 19)
        Me.lstHelp.TabIndex = 8
        Me.lstHelp.Visible = False
        '
        'lstTemp
        '
        Me.lstTemp.FormattingEnabled = True
        Me.lstTemp.ItemHeight = 15
        Me.lstTemp.Location = New System.Drawing.Point(72, 700)
        Me.lstTemp.Name = "lstTemp"
        Me.lstTemp.Size = New System.Drawing.Size(24, 19)
        Me.lstTemp.Sorted = True
        Me.lstTemp.TabIndex = 9
        Me.lstTemp.Visible = False
        '
        'lstSpriteCaptura
        '
        Me.lstSpriteCaptura.FormattingEnabled = True
        Me.lstSpriteCaptura.ItemHeight = 15
        Me.lstSpriteCaptura.Location = New System.Drawing.Point(96, 700)
        Me.lstSpriteCaptura.Name = "lstSpriteCaptura"
        Me.lstSpriteCaptura.Size = New System.Drawing.Size(24, 19)
        Me.lstSpriteCaptura.TabIndex = 10
        Me.lstSpriteCaptura.Visible = False
        '
        'lstSpriteCapturaTemp
        '
        Me.lstSpriteCapturaTemp.FormattingEnabled = True
        Me.lstSpriteCapturaTemp.ItemHeight = 15
        Me.lstSpriteCapturaTemp.Location = New System.Drawing.Point(120, 700)
        Me.lstSpriteCapturaTemp.Name = "lstSpriteCapturaTemp"
        Me.lstSpriteCapturaTemp.Size = New System.Drawing.Size(24, 19)
        Me.lstSpriteCapturaTemp.TabIndex = 11
        Me.lstSpriteCapturaTemp.Visible = False
        '
        'lstSpriteLibTemp
        '
        Me.lstSpriteLibTemp.FormattingEnabled = True
        Me.lstSpriteLibTemp.ItemHeight = 15
        Me.lstSpriteLibTemp.Location = New System.Drawing.Point(144, 700)
        Me.lstSpriteLibTemp.Name = "lstSpriteLibTemp"
        Me.lstSpriteLibTemp.Size = New System.Drawing.Size(24, 19)
        Me.lstSpriteLibTemp.TabIndex = 12
        Me.lstSpriteLibTemp.Visible = False
        '
        'lstTela
        '
        Me.lstTela.FormattingEnabled = True
        Me.lstTela.ItemHeight = 15
        Me.lstTela.Location = New System.Drawing.Point(168, 700)
        Me.lstTela.Name = "lstTela"
        Me.lstTela.Size = New System.Drawing.Size(24, 19)
        Me.lstTela.TabIndex = 13
        Me.lstTela.Visible = False
        '
        'lstTelaBit14
        '
        Me.lstTelaBit14.FormattingEnabled = True
        Me.lstTelaBit14.ItemHeight = 15
        Me.lstTelaBit14.Location = New System.Drawing.Point(192, 700)
        Me.lstTelaBit14.Name = "lstTelaBit14"
        Me.lstTelaBit14.Size = New System.Drawing.Size(24, 19)
        Me.lstTelaBit14.TabIndex = 14
        Me.lstTelaBit14.Visible = False
        '
        'lstTelaBurger
        '
        Me.lstTelaBurger.FormattingEnabled = True
        Me.lstTelaBurger.ItemHeight = 15
        Me.lstTelaBurger.Location = New System.Drawing.Point(216, 700)
        Me.lstTelaBurger.Name = "lstTelaBurger"
        Me.lstTelaBurger.Size = New System.Drawing.Size(24, 19)
        Me.lstTelaBurger.TabIndex = 15
        Me.lstTelaBurger.Visible = False
        '
        'lstTelaBurgerSpriteLibTemp
        '
        Me.lstTelaBurgerSpriteLibTemp.FormattingEnabled = True
        Me.lstTelaBurgerSpriteLibTemp.ItemHeight = 15
        Me.lstTelaBurgerSpriteLibTemp.Location = New System.Drawing.Point(240, 700)
        Me.lstTelaBurgerSpriteLibTemp.Name = "lstTelaBurgerSpriteLibTemp"
        Me.lstTelaBurgerSpriteLibTemp.Size = New System.Drawing.Size(24, 19)
        Me.lstTelaBurgerSpriteLibTemp.TabIndex = 16
        Me.lstTelaBurgerSpriteLibTemp.Visible = False
        '
        'ilsStatus
        '
        Me.ilsStatus.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilsStatus.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilsStatus.TransparentColor = System.Drawing.Color.Transparent
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.FileName = "OpenFileDialog1"
        '
        'tmrAnima
        '
        Me.tmrAnima.Interval = 600
        '
        'frmPrincipal
        '
        ' No scaling: the drawing code counts in fixed pixels (20-px sprite cells, 24-px map tiles).
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.lblCapsLock)
        Me.Controls.Add(Me.tabGeral)
        Me.Controls.Add(Me.menBotoesPrincipal)
        Me.Controls.Add(Me.menMenu)
        Me.Controls.Add(Me.lstParms)
        Me.Controls.Add(Me.lstMsgs)
        Me.Controls.Add(Me.lstHelp)
        Me.Controls.Add(Me.lstTemp)
        Me.Controls.Add(Me.lstSpriteCaptura)
        Me.Controls.Add(Me.lstSpriteCapturaTemp)
        Me.Controls.Add(Me.lstSpriteLibTemp)
        Me.Controls.Add(Me.lstTela)
        Me.Controls.Add(Me.lstTelaBit14)
        Me.Controls.Add(Me.lstTelaBurger)
        Me.Controls.Add(Me.lstTelaBurgerSpriteLibTemp)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.MainMenuStrip = Me.menMenu
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "IntelliTool"
        Me.tabGeral.ResumeLayout(False)
        Me.tabGeralCodigo.ResumeLayout(False)
        Me.tabGeralCodigo.PerformLayout()
        Me.splCodigo.Panel1.ResumeLayout(False)
        Me.splCodigo.Panel2.ResumeLayout(False)
        CType(Me.splCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCodigo.ResumeLayout(False)
        Me.tabCodigoLog.ResumeLayout(False)
        Me.tabLogBasic.ResumeLayout(False)
        Me.tabLogBasic.PerformLayout()
        Me.tabLogAS1600.ResumeLayout(False)
        Me.tabLogAS1600.PerformLayout()
        Me.tabLogCFG.ResumeLayout(False)
        Me.tabLogCFG.PerformLayout()
        Me.tabLogLST.ResumeLayout(False)
        Me.tabLogLST.PerformLayout()
        Me.menBotoesLST.ResumeLayout(False)
        Me.menBotoesLST.PerformLayout()
        Me.tabLogPath.ResumeLayout(False)
        Me.tabLogPath.PerformLayout()
        Me.menBotoesCodigo.ResumeLayout(False)
        Me.menBotoesCodigo.PerformLayout()
        Me.tabSprite.ResumeLayout(False)
        Me.tabSprite.PerformLayout()
        Me.tabSpriteTela.ResumeLayout(False)
        Me.tabSpriteTela1.ResumeLayout(False)
        Me.tabSpriteTela1.PerformLayout()
        CType(Me.picSprite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteSobreposicao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesSpriteDesenho.ResumeLayout(False)
        Me.menBotoesSpriteDesenho.PerformLayout()
        Me.tabSpriteTela2.ResumeLayout(False)
        Me.tabSpriteTela2.PerformLayout()
        Me.pnlSpriteLibIcone.ResumeLayout(False)
        Me.pnlSpriteLibIcone.PerformLayout()
        CType(Me.picSpriteLibIcone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesSpriteLib.ResumeLayout(False)
        Me.menBotoesSpriteLib.PerformLayout()
        Me.tabSpriteTela3.ResumeLayout(False)
        Me.tabSpriteTela3.PerformLayout()
        CType(Me.picTelaBit14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTelaStatus.ResumeLayout(False)
        Me.pnlTelaStatus.PerformLayout()
        Me.picTela.ResumeLayout(False)
        CType(Me.picTela, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesTela.ResumeLayout(False)
        Me.menBotoesTela.PerformLayout()
        Me.tabTilesLog.ResumeLayout(False)
        Me.tabTilesLog1.ResumeLayout(False)
        Me.tabTilesLog1.PerformLayout()
        Me.tabTilesLog2.ResumeLayout(False)
        Me.tabTilesLog2.PerformLayout()
        Me.tabTilesLog3.ResumeLayout(False)
        Me.tabTilesLog3.PerformLayout()
        CType(Me.picTelaPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTilesLog4.ResumeLayout(False)
        Me.tabTilesLog4.PerformLayout()
        CType(Me.picTelaReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSpriteAnima.ResumeLayout(False)
        Me.grpSpriteAnima.PerformLayout()
        CType(Me.trkSpriteAnima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteAnima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteCorSwap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteCor2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteCor2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpriteCor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesSprite.ResumeLayout(False)
        Me.menBotoesSprite.PerformLayout()
        Me.tabAcessorios.ResumeLayout(False)
        Me.tabAcessorios.PerformLayout()
        Me.tabAcessoriosProgs.ResumeLayout(False)
        Me.tabAcessoriosProgs0.ResumeLayout(False)
        Me.tabAcessoriosProgs0.PerformLayout()
        Me.tabIntycolorLog.ResumeLayout(False)
        Me.tabIntycolorLog1.ResumeLayout(False)
        Me.tabIntycolorLog1.PerformLayout()
        Me.tabIntycolorLog2.ResumeLayout(False)
        Me.tabIntycolorLog2.PerformLayout()
        Me.tabIntycolorLog3.ResumeLayout(False)
        Me.tabIntycolorLog3.PerformLayout()
        CType(Me.picIntycolorPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIntycolorLog4.ResumeLayout(False)
        Me.tabIntycolorLog4.PerformLayout()
        CType(Me.picIntycolorReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picIntycolorBmp.ResumeLayout(False)
        CType(Me.picIntycolorBmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIntycolorBmpGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesAcessoriosIntycolor.ResumeLayout(False)
        Me.menBotoesAcessoriosIntycolor.PerformLayout()
        Me.tabAcessoriosProgs1.ResumeLayout(False)
        Me.tabAcessoriosProgs1.PerformLayout()
        Me.tabBin2RomLog.ResumeLayout(False)
        Me.tabBin2RomLog1.ResumeLayout(False)
        Me.tabBin2RomLog1.PerformLayout()
        Me.menBotoesAcessoriosBin2Rom.ResumeLayout(False)
        Me.menBotoesAcessoriosBin2Rom.PerformLayout()
        Me.tabAcessoriosProgs2.ResumeLayout(False)
        Me.tabAcessoriosProgs2.PerformLayout()
        Me.tabBurgerLog.ResumeLayout(False)
        Me.tabBurgerLog1.ResumeLayout(False)
        Me.tabBurgerLog1.PerformLayout()
        CType(Me.picTelaBurgerNojento4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerNojento3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerNojento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerNojento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerCucaBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerIcones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTelaBurger.ResumeLayout(False)
        CType(Me.picTelaBurger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTelaBurgerCuca.ResumeLayout(False)
        CType(Me.picTelaBurgerCuca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelaBurgerGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menBotoesAcessoriosBurger.ResumeLayout(False)
        Me.menBotoesAcessoriosBurger.PerformLayout()
        Me.tabAcessoriosProgs3.ResumeLayout(False)
        Me.tabAcessoriosProgs3.PerformLayout()
        Me.grpJzIntvParmsAdc.ResumeLayout(False)
        Me.grpJzIntvParmsAdc.PerformLayout()
        Me.grpJzIntvAcessorios.ResumeLayout(False)
        Me.grpJzIntvAcessorios.PerformLayout()
        Me.grpJzIntvModo.ResumeLayout(False)
        Me.grpJzIntvModo.PerformLayout()
        Me.grpJzIntvPaleta.ResumeLayout(False)
        Me.grpJzIntvPaleta.PerformLayout()
        Me.grpJzIntvCache.ResumeLayout(False)
        Me.grpJzIntvCache.PerformLayout()
        Me.grpJzIntvRes.ResumeLayout(False)
        Me.grpJzIntvRes.PerformLayout()
        Me.menBotoesAcessoriosJzIntv.ResumeLayout(False)
        Me.menBotoesAcessoriosJzIntv.PerformLayout()
        Me.menBotoesPrincipal.ResumeLayout(False)
        Me.menBotoesPrincipal.PerformLayout()
        Me.menMenu.ResumeLayout(False)
        Me.menMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
