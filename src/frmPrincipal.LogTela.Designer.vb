Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCodigoParmJzKeyhack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCodigoParmJzParms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCodigoParmJzParmsTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents splCodigo As System.Windows.Forms.SplitContainer
    Friend WithEvents tabCodigoLog As System.Windows.Forms.TabControl
    Friend WithEvents tabLogBasic As System.Windows.Forms.TabPage
    Friend WithEvents tabLogAS1600 As System.Windows.Forms.TabPage
    Friend WithEvents tabLogCFG As System.Windows.Forms.TabPage
    Friend WithEvents tabLogLST As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigoLogBasic As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoLogCFG As System.Windows.Forms.TextBox
    Friend WithEvents btnCodigoLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoLogLST As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents picSpriteAnima As System.Windows.Forms.PictureBox
    Friend WithEvents tmrAnima As System.Windows.Forms.Timer
    Friend WithEvents rdbSpriteAnima As System.Windows.Forms.RadioButton
    Friend WithEvents trkSpriteAnima As System.Windows.Forms.TrackBar
    Friend WithEvents grpSpriteAnima As System.Windows.Forms.GroupBox
    Friend WithEvents picTelaVScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents picTelaHScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents lblTelaStatus1 As System.Windows.Forms.Label
    Friend WithEvents pnlTelaStatus As System.Windows.Forms.Panel
    Friend WithEvents lblTelaStatus0b As System.Windows.Forms.Label
    Friend WithEvents lblTelaStatus0a As System.Windows.Forms.Label
    Friend WithEvents lblTelaStatus3 As System.Windows.Forms.Label
    Friend WithEvents lblTelaStatus2 As System.Windows.Forms.Label
    Friend WithEvents tabTilesLog As System.Windows.Forms.TabControl
    Friend WithEvents tabTilesLog1 As System.Windows.Forms.TabPage
    Friend WithEvents txtTilesLog1 As System.Windows.Forms.TextBox
    Friend WithEvents tabTilesLog2 As System.Windows.Forms.TabPage
    Friend WithEvents btnTelaIntycolor As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTilesLog2 As System.Windows.Forms.TextBox
    Friend WithEvents btnTelaParmIntycolor As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnTelaParmIntycolorAsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorBas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorParms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorParmsTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnTelaParmIntycolorOffset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorOffsetTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnTelaParmIntycolorBitmap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorStub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorFlipX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaParmIntycolorFlipY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabTilesLog3 As System.Windows.Forms.TabPage
    Friend WithEvents btnTelaParmIntycolorReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaSalvarOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnTelaSalvar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelaSalvarComo As System.Windows.Forms.ToolStripMenuItem

End Class
