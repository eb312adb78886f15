Imports FastColoredTextBoxNS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared Friend WithEvents, so any method in the class whose Handles
    ''' clause names it is wired to its events, and assigning a new control to the field moves those
    ''' handlers to the new instance; other code in the same assembly can also reach these fields.
    ''' </summary>
    Friend WithEvents picIntycolorPreview As PictureBox
    Friend WithEvents btnIntycolorLimpar As ToolStripButton
    Friend WithEvents menSeparadorI2 As ToolStripSeparator
    Friend WithEvents cmbIntycolorTelaNome As ToolStripComboBox
    Friend WithEvents btnCodigoIntycolorInserir As ToolStripButton
    Friend WithEvents tabAcessoriosProgs3 As TabPage
    Friend WithEvents menBotoesAcessoriosJzIntv As ToolStrip
    Friend WithEvents btnJzIntvAbrir As ToolStripButton
    ''' <summary>
    ''' Windows Forms allows only one radio button per parent container to be checked at once, so if
    ''' these four cache buttons sit in the group box above them, checking one clears the others.
    ''' </summary>
    Friend WithEvents grpJzIntvCache As GroupBox
    Friend WithEvents rdbJzIntvCache3 As RadioButton
    Friend WithEvents rdbJzIntvCache0 As RadioButton
    Friend WithEvents rdbJzIntvCache2 As RadioButton
    Friend WithEvents rdbJzIntvCache1 As RadioButton
    ''' <summary>
    ''' The same one-checked-per-container rule covers the eight resolution radio buttons when they
    ''' share this group box, and the check box declared among them is outside that exclusion.
    ''' </summary>
    Friend WithEvents grpJzIntvRes As GroupBox
    Friend WithEvents rdbJzIntvRes7 As RadioButton
    Friend WithEvents rdbJzIntvRes6 As RadioButton
    Friend WithEvents rdbJzIntvRes0 As RadioButton
    Friend WithEvents rdbJzIntvRes5 As RadioButton
    Friend WithEvents chkJzIntvFullscreen As CheckBox
    Friend WithEvents rdbJzIntvRes4 As RadioButton
    Friend WithEvents rdbJzIntvRes1 As RadioButton
    Friend WithEvents rdbJzIntvRes3 As RadioButton
    Friend WithEvents rdbJzIntvRes2 As RadioButton
    Friend WithEvents grpJzIntvParmsAdc As GroupBox
    Friend WithEvents txtJzIntvParmsAdc As TextBox
    Friend WithEvents grpJzIntvAcessorios As GroupBox
    Friend WithEvents chkJzIntvSom As CheckBox
    Friend WithEvents chkJzIntvVoice As CheckBox
    Friend WithEvents chkJzIntvECS As CheckBox
    Friend WithEvents chkJzIntvKbdHack As CheckBox
    Friend WithEvents btnCodigoUndo As ToolStripButton
    Friend WithEvents btnCodigoRedo As ToolStripButton
    ''' <summary>
    ''' Despite its prefix, this field is a ToolStripTextBox, so code works with its Text rather
    ''' than a click.
    ''' </summary>
    Friend WithEvents btnCodigoParmJzKeyhackTxt As ToolStripTextBox
    Friend WithEvents btnSpriteMultiplo As ToolStripButton
    Friend WithEvents menSeparadorD3 As ToolStripSeparator
    Friend WithEvents txtSpriteMultiplo As ToolStripTextBox
    Friend WithEvents picSpriteHScroll As HScrollBar
    Friend WithEvents lblCapsLock As Label
    Friend WithEvents menBotoesLST As ToolStrip
    Friend WithEvents btnLSTdestacar As ToolStripButton
    Friend WithEvents tabLogPath As TabPage
    Friend WithEvents txtCodigoLogPath As TextBox
    ''' <summary>
    ''' This log view uses the FastColoredTextBox control from the imported library instead of a
    ''' standard TextBox, so code drives it through that library's members.
    ''' </summary>
    Friend WithEvents txtCodigoLogAS1600 As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents menSeparadorJ1 As ToolStripSeparator
    Friend WithEvents btnJzIntvTestar As ToolStripButton
    Friend WithEvents lblJzIntvTestar As ToolStripLabel
    Friend WithEvents btnJzIntvLimpar As ToolStripButton
    Friend WithEvents btnJzIntvDebug As ToolStripButton
    Friend WithEvents picIntycolorBmpGrade As PictureBox
    Friend WithEvents menSeparadorI3 As ToolStripSeparator
    Friend WithEvents btnIntycolorIntycolorGrade As ToolStripButton
    Friend WithEvents btnCodigoBreakIncluiTudo As ToolStripButton
    Friend WithEvents menSeparadorM1 As ToolStripSeparator
    Friend WithEvents cmbBin2RomSoft As ToolStripComboBox
    Friend WithEvents picTelaBurgerNojento1 As PictureBox
    Friend WithEvents picTelaBurgerNojento2 As PictureBox
    Friend WithEvents picTelaBurgerNojento4 As PictureBox
    Friend WithEvents picTelaBurgerNojento3 As PictureBox
    Friend WithEvents btnCodigoIndentar As ToolStripButton
    ''' <summary>
    ''' The palette group holds four radio buttons alongside a text box and a button, and only the
    ''' radio buttons take part in mutual exclusion, as long as they share one container.
    ''' </summary>
    Friend WithEvents grpJzIntvPaleta As GroupBox
    Friend WithEvents btnJzIntvPaleta3 As Button
    Friend WithEvents txtJzIntvPaleta3 As TextBox
    Friend WithEvents rdbJzIntvPaleta3 As RadioButton
    Friend WithEvents rdbJzIntvPaleta2 As RadioButton
    Friend WithEvents rdbJzIntvPaleta0 As RadioButton
    Friend WithEvents rdbJzIntvPaleta1 As RadioButton
    ''' <summary>
    ''' With two radio buttons in one container, checking either one unchecks the other.
    ''' </summary>
    Friend WithEvents grpJzIntvModo As GroupBox
    Friend WithEvents rdbJzIntvModo0 As RadioButton
    Friend WithEvents rdbJzIntvModo1 As RadioButton
    Friend WithEvents btnCodigoSplash As ToolStripButton

#Region " Variáveis locais "
#End Region

    ' Transição de guias
    Dim PreviousTab As TabPage

    ''' <summary>
    ''' Class-level Dim fields are Private and start as Nothing, so code that reads PreviousTab or
    ''' CurrentTab before either is first assigned must allow for Nothing.
    ''' </summary>
    Dim CurrentTab As TabPage

End Class
