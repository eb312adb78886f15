Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnTelaEdicaoBit15Limpar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstHelp As System.Windows.Forms.ListBox
    Friend WithEvents btnCodigoTelaInserir As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnTelaInserirAtualizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaInserirNovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuAjuda As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents menOpcoesAjudaInToolBR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesAjudaInToolEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesAjudaBasicEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuAjudaInToolBR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuAjudaInToolEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuAjudaBasicEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBurgerPadrao As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTelaEdicaoBit14MarcarSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaEdicaoBit14Marcar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkTelaEdicaoBit14Cor2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTelaEdicaoBit14Cor1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTelaEdicaoBit15Marcar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaEdicaoBit15MarcarSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menOpcoesAjudaConstants As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenuAjudaConstants As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabAcessoriosProgs0 As System.Windows.Forms.TabPage
    Friend WithEvents menBotoesAcessoriosIntycolor As System.Windows.Forms.ToolStrip
    Friend WithEvents btnIntycolorAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menSeparadorI1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIntycolorIntycolor As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnIntycolorParms As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnIntycolorParmsAsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsBas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsBitmap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsStub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsFlipX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsFlipY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsOffset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsOffsetTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnIntycolorParmsParms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnIntycolorParmsParmsTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tabIntycolorLog As System.Windows.Forms.TabControl
    Friend WithEvents tabIntycolorLog1 As System.Windows.Forms.TabPage
    Friend WithEvents txtIntycolorLog1 As System.Windows.Forms.TextBox
    Friend WithEvents tabIntycolorLog2 As System.Windows.Forms.TabPage
    Friend WithEvents txtIntycolorLog2 As System.Windows.Forms.TextBox
    Friend WithEvents tabIntycolorLog3 As System.Windows.Forms.TabPage
    Friend WithEvents tabIntycolorLog4 As System.Windows.Forms.TabPage
    Friend WithEvents picIntycolorReport As System.Windows.Forms.PictureBox
    Friend WithEvents picIntycolorBmp As System.Windows.Forms.PictureBox

End Class
