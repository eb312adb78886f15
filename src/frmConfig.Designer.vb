<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.menBotoesConfig = New System.Windows.Forms.ToolStrip()
        Me.btnMenuConfigSalvar = New System.Windows.Forms.ToolStripButton()
        Me.menSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMenuConfigSair = New System.Windows.Forms.ToolStripButton()
        Me.tabConfigJzintv = New System.Windows.Forms.TabPage()
        Me.grpJzIntvPaleta = New System.Windows.Forms.GroupBox()
        Me.btnJzIntvPaleta3 = New System.Windows.Forms.Button()
        Me.txtJzIntvPaleta3 = New System.Windows.Forms.TextBox()
        Me.rdbJzIntvPaleta3 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta2 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvPaleta1 = New System.Windows.Forms.RadioButton()
        Me.grpJzIntvModo = New System.Windows.Forms.GroupBox()
        Me.rdbJzIntvModo0 = New System.Windows.Forms.RadioButton()
        Me.rdbJzIntvModo1 = New System.Windows.Forms.RadioButton()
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
        Me.tabConfigGeral = New System.Windows.Forms.TabPage()
        Me.grpOpcoes = New System.Windows.Forms.GroupBox()
        Me.chkOpcoes7 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes1 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes2a = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes6 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes5 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes2 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes3 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes4 = New System.Windows.Forms.CheckBox()
        Me.chkOpcoes0 = New System.Windows.Forms.CheckBox()
        Me.grpIdioma = New System.Windows.Forms.GroupBox()
        Me.rdbIdioma5 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma4 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma3 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma2 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma1 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma0 = New System.Windows.Forms.RadioButton()
        Me.tabConfig = New System.Windows.Forms.TabControl()
        Me.tabConfigCores = New System.Windows.Forms.TabPage()
        Me.grpCoresDark = New System.Windows.Forms.GroupBox()
        Me.picCorB6 = New System.Windows.Forms.PictureBox()
        Me.btnCorB6 = New System.Windows.Forms.Button()
        Me.btnCorB1 = New System.Windows.Forms.Button()
        Me.rdbCor2 = New System.Windows.Forms.RadioButton()
        Me.btnCorB0 = New System.Windows.Forms.Button()
        Me.picCorB1 = New System.Windows.Forms.PictureBox()
        Me.btnCorB2 = New System.Windows.Forms.Button()
        Me.picCorB5 = New System.Windows.Forms.PictureBox()
        Me.picCorB2 = New System.Windows.Forms.PictureBox()
        Me.btnCorB5 = New System.Windows.Forms.Button()
        Me.btnCorB3 = New System.Windows.Forms.Button()
        Me.picCorB4 = New System.Windows.Forms.PictureBox()
        Me.picCorB3 = New System.Windows.Forms.PictureBox()
        Me.btnCorB4 = New System.Windows.Forms.Button()
        Me.grpCoresLight = New System.Windows.Forms.GroupBox()
        Me.picCorA6 = New System.Windows.Forms.PictureBox()
        Me.btnCorA6 = New System.Windows.Forms.Button()
        Me.rdbCor1 = New System.Windows.Forms.RadioButton()
        Me.btnCorA1 = New System.Windows.Forms.Button()
        Me.btnCorA0 = New System.Windows.Forms.Button()
        Me.picCorA1 = New System.Windows.Forms.PictureBox()
        Me.btnCorA2 = New System.Windows.Forms.Button()
        Me.picCorA5 = New System.Windows.Forms.PictureBox()
        Me.picCorA2 = New System.Windows.Forms.PictureBox()
        Me.btnCorA5 = New System.Windows.Forms.Button()
        Me.btnCorA3 = New System.Windows.Forms.Button()
        Me.picCorA4 = New System.Windows.Forms.PictureBox()
        Me.picCorA3 = New System.Windows.Forms.PictureBox()
        Me.btnCorA4 = New System.Windows.Forms.Button()
        Me.dlgCores = New System.Windows.Forms.ColorDialog()
        Me.menBotoesConfig.SuspendLayout()
        Me.tabConfigJzintv.SuspendLayout()
        Me.grpJzIntvPaleta.SuspendLayout()
        Me.grpJzIntvModo.SuspendLayout()
        Me.grpJzIntvCache.SuspendLayout()
        Me.grpJzIntvRes.SuspendLayout()
        Me.tabConfigGeral.SuspendLayout()
        Me.grpOpcoes.SuspendLayout()
        Me.grpIdioma.SuspendLayout()
        Me.tabConfig.SuspendLayout()
        Me.tabConfigCores.SuspendLayout()
        Me.grpCoresDark.SuspendLayout()
        CType(Me.picCorB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCoresLight.SuspendLayout()
        CType(Me.picCorA6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorA3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menBotoesConfig
        '
        Me.menBotoesConfig.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesConfig.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesConfig.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMenuConfigSalvar, Me.menSeparador1, Me.btnMenuConfigSair})
        Me.menBotoesConfig.Location = New System.Drawing.Point(0, 0)
        Me.menBotoesConfig.Name = "menBotoesConfig"
        Me.menBotoesConfig.Size = New System.Drawing.Size(609, 29)
        Me.menBotoesConfig.TabIndex = 0
        Me.menBotoesConfig.Text = "Menu"
        '
        'btnMenuConfigSalvar
        '
        Me.btnMenuConfigSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuConfigSalvar.Image = CType(resources.GetObject("btnMenuConfigSalvar.Image"), System.Drawing.Image)
        Me.btnMenuConfigSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMenuConfigSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuConfigSalvar.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.btnMenuConfigSalvar.Name = "btnMenuConfigSalvar"
        Me.btnMenuConfigSalvar.Size = New System.Drawing.Size(25, 26)
        Me.btnMenuConfigSalvar.Text = "Salvar"
        '
        'menSeparador1
        '
        Me.menSeparador1.Margin = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.menSeparador1.Name = "menSeparador1"
        Me.menSeparador1.Size = New System.Drawing.Size(6, 29)
        '
        'btnMenuConfigSair
        '
        Me.btnMenuConfigSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuConfigSair.Image = CType(resources.GetObject("btnMenuConfigSair.Image"), System.Drawing.Image)
        Me.btnMenuConfigSair.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMenuConfigSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuConfigSair.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.btnMenuConfigSair.Name = "btnMenuConfigSair"
        Me.btnMenuConfigSair.Size = New System.Drawing.Size(23, 26)
        Me.btnMenuConfigSair.Text = "Sair"
        '
        'tabConfigJzintv
        '
        Me.tabConfigJzintv.BackColor = System.Drawing.Color.Transparent
        Me.tabConfigJzintv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabConfigJzintv.Controls.Add(Me.grpJzIntvPaleta)
        Me.tabConfigJzintv.Controls.Add(Me.grpJzIntvModo)
        Me.tabConfigJzintv.Controls.Add(Me.grpJzIntvCache)
        Me.tabConfigJzintv.Controls.Add(Me.grpJzIntvRes)
        Me.tabConfigJzintv.Location = New System.Drawing.Point(4, 28)
        Me.tabConfigJzintv.Name = "tabConfigJzintv"
        Me.tabConfigJzintv.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfigJzintv.Size = New System.Drawing.Size(568, 413)
        Me.tabConfigJzintv.TabIndex = 2
        Me.tabConfigJzintv.Text = " jzIntv "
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
        Me.grpJzIntvPaleta.Location = New System.Drawing.Point(224, 168)
        Me.grpJzIntvPaleta.Name = "grpJzIntvPaleta"
        Me.grpJzIntvPaleta.Size = New System.Drawing.Size(320, 165)
        Me.grpJzIntvPaleta.TabIndex = 2
        Me.grpJzIntvPaleta.TabStop = False
        Me.grpJzIntvPaleta.Text = "Paleta de Cores"
        '
        'btnJzIntvPaleta3
        '
        Me.btnJzIntvPaleta3.Enabled = False
        Me.btnJzIntvPaleta3.Image = CType(resources.GetObject("btnJzIntvPaleta3.Image"), System.Drawing.Image)
        Me.btnJzIntvPaleta3.Location = New System.Drawing.Point(272, 114)
        Me.btnJzIntvPaleta3.Name = "btnJzIntvPaleta3"
        Me.btnJzIntvPaleta3.Size = New System.Drawing.Size(32, 32)
        Me.btnJzIntvPaleta3.TabIndex = 5
        Me.btnJzIntvPaleta3.UseVisualStyleBackColor = True
        '
        'txtJzIntvPaleta3
        '
        Me.txtJzIntvPaleta3.BackColor = System.Drawing.SystemColors.Window
        Me.txtJzIntvPaleta3.Enabled = False
        Me.txtJzIntvPaleta3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtJzIntvPaleta3.Location = New System.Drawing.Point(16, 120)
        Me.txtJzIntvPaleta3.Name = "txtJzIntvPaleta3"
        Me.txtJzIntvPaleta3.ReadOnly = True
        Me.txtJzIntvPaleta3.Size = New System.Drawing.Size(248, 20)
        Me.txtJzIntvPaleta3.TabIndex = 4
        '
        'rdbJzIntvPaleta3
        '
        Me.rdbJzIntvPaleta3.AutoSize = True
        Me.rdbJzIntvPaleta3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvPaleta3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvPaleta3.Name = "rdbJzIntvPaleta3"
        Me.rdbJzIntvPaleta3.Size = New System.Drawing.Size(117, 20)
        Me.rdbJzIntvPaleta3.TabIndex = 3
        Me.rdbJzIntvPaleta3.Text = "Personalizada"
        Me.rdbJzIntvPaleta3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta2
        '
        Me.rdbJzIntvPaleta2.AutoSize = True
        Me.rdbJzIntvPaleta2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvPaleta2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvPaleta2.Name = "rdbJzIntvPaleta2"
        Me.rdbJzIntvPaleta2.Size = New System.Drawing.Size(47, 20)
        Me.rdbJzIntvPaleta2.TabIndex = 2
        Me.rdbJzIntvPaleta2.Text = "P&&B"
        Me.rdbJzIntvPaleta2.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta0
        '
        Me.rdbJzIntvPaleta0.AutoSize = True
        Me.rdbJzIntvPaleta0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvPaleta0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvPaleta0.Name = "rdbJzIntvPaleta0"
        Me.rdbJzIntvPaleta0.Size = New System.Drawing.Size(103, 20)
        Me.rdbJzIntvPaleta0.TabIndex = 0
        Me.rdbJzIntvPaleta0.Text = "jzIntv NTSC"
        Me.rdbJzIntvPaleta0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvPaleta1
        '
        Me.rdbJzIntvPaleta1.AutoSize = True
        Me.rdbJzIntvPaleta1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvPaleta1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvPaleta1.Name = "rdbJzIntvPaleta1"
        Me.rdbJzIntvPaleta1.Size = New System.Drawing.Size(96, 20)
        Me.rdbJzIntvPaleta1.TabIndex = 1
        Me.rdbJzIntvPaleta1.Text = "jzIntv PAL"
        Me.rdbJzIntvPaleta1.UseVisualStyleBackColor = True
        '
        'grpJzIntvModo
        '
        Me.grpJzIntvModo.Controls.Add(Me.rdbJzIntvModo0)
        Me.grpJzIntvModo.Controls.Add(Me.rdbJzIntvModo1)
        Me.grpJzIntvModo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvModo.Location = New System.Drawing.Point(16, 304)
        Me.grpJzIntvModo.Name = "grpJzIntvModo"
        Me.grpJzIntvModo.Size = New System.Drawing.Size(184, 85)
        Me.grpJzIntvModo.TabIndex = 3
        Me.grpJzIntvModo.TabStop = False
        Me.grpJzIntvModo.Text = "Modo"
        '
        'rdbJzIntvModo0
        '
        Me.rdbJzIntvModo0.AutoSize = True
        Me.rdbJzIntvModo0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvModo0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvModo0.Name = "rdbJzIntvModo0"
        Me.rdbJzIntvModo0.Size = New System.Drawing.Size(103, 20)
        Me.rdbJzIntvModo0.TabIndex = 0
        Me.rdbJzIntvModo0.Text = "NTSC (60Hz)"
        Me.rdbJzIntvModo0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvModo1
        '
        Me.rdbJzIntvModo1.AutoSize = True
        Me.rdbJzIntvModo1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvModo1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvModo1.Name = "rdbJzIntvModo1"
        Me.rdbJzIntvModo1.Size = New System.Drawing.Size(96, 20)
        Me.rdbJzIntvModo1.TabIndex = 1
        Me.rdbJzIntvModo1.Text = "PAL (50Hz)"
        Me.rdbJzIntvModo1.UseVisualStyleBackColor = True
        '
        'grpJzIntvCache
        '
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache3)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache0)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache2)
        Me.grpJzIntvCache.Controls.Add(Me.rdbJzIntvCache1)
        Me.grpJzIntvCache.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpJzIntvCache.Location = New System.Drawing.Point(224, 16)
        Me.grpJzIntvCache.Name = "grpJzIntvCache"
        Me.grpJzIntvCache.Size = New System.Drawing.Size(320, 135)
        Me.grpJzIntvCache.TabIndex = 1
        Me.grpJzIntvCache.TabStop = False
        Me.grpJzIntvCache.Text = "Intellicart Cache"
        '
        'rdbJzIntvCache3
        '
        Me.rdbJzIntvCache3.AutoSize = True
        Me.rdbJzIntvCache3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvCache3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvCache3.Name = "rdbJzIntvCache3"
        Me.rdbJzIntvCache3.Size = New System.Drawing.Size(166, 20)
        Me.rdbJzIntvCache3.TabIndex = 3
        Me.rdbJzIntvCache3.Text = "Don't cache anything"
        Me.rdbJzIntvCache3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache0
        '
        Me.rdbJzIntvCache0.AutoSize = True
        Me.rdbJzIntvCache0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvCache0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvCache0.Name = "rdbJzIntvCache0"
        Me.rdbJzIntvCache0.Size = New System.Drawing.Size(201, 20)
        Me.rdbJzIntvCache0.TabIndex = 0
        Me.rdbJzIntvCache0.Text = "Cache bankswitched memory"
        Me.rdbJzIntvCache0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache2
        '
        Me.rdbJzIntvCache2.AutoSize = True
        Me.rdbJzIntvCache2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvCache2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvCache2.Name = "rdbJzIntvCache2"
        Me.rdbJzIntvCache2.Size = New System.Drawing.Size(285, 20)
        Me.rdbJzIntvCache2.TabIndex = 2
        Me.rdbJzIntvCache2.Text = "Only cache readonly, non-bankswitched"
        Me.rdbJzIntvCache2.UseVisualStyleBackColor = True
        '
        'rdbJzIntvCache1
        '
        Me.rdbJzIntvCache1.AutoSize = True
        Me.rdbJzIntvCache1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvCache1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvCache1.Name = "rdbJzIntvCache1"
        Me.rdbJzIntvCache1.Size = New System.Drawing.Size(243, 20)
        Me.rdbJzIntvCache1.TabIndex = 1
        Me.rdbJzIntvCache1.Text = "Don't cache bankswitched memory"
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
        Me.grpJzIntvRes.Location = New System.Drawing.Point(16, 16)
        Me.grpJzIntvRes.Name = "grpJzIntvRes"
        Me.grpJzIntvRes.Size = New System.Drawing.Size(184, 270)
        Me.grpJzIntvRes.TabIndex = 0
        Me.grpJzIntvRes.TabStop = False
        Me.grpJzIntvRes.Text = "Resolução"
        '
        'rdbJzIntvRes7
        '
        Me.rdbJzIntvRes7.AutoSize = True
        Me.rdbJzIntvRes7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes7.Location = New System.Drawing.Point(16, 192)
        Me.rdbJzIntvRes7.Name = "rdbJzIntvRes7"
        Me.rdbJzIntvRes7.Size = New System.Drawing.Size(159, 20)
        Me.rdbJzIntvRes7.TabIndex = 7
        Me.rdbJzIntvRes7.Text = "3280x1200 - 32 bits"
        Me.rdbJzIntvRes7.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes6
        '
        Me.rdbJzIntvRes6.AutoSize = True
        Me.rdbJzIntvRes6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes6.Location = New System.Drawing.Point(16, 168)
        Me.rdbJzIntvRes6.Name = "rdbJzIntvRes6"
        Me.rdbJzIntvRes6.Size = New System.Drawing.Size(159, 20)
        Me.rdbJzIntvRes6.TabIndex = 6
        Me.rdbJzIntvRes6.Text = "1600x1200 - 32 bits"
        Me.rdbJzIntvRes6.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes0
        '
        Me.rdbJzIntvRes0.AutoSize = True
        Me.rdbJzIntvRes0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes0.Location = New System.Drawing.Point(16, 24)
        Me.rdbJzIntvRes0.Name = "rdbJzIntvRes0"
        Me.rdbJzIntvRes0.Size = New System.Drawing.Size(138, 20)
        Me.rdbJzIntvRes0.TabIndex = 0
        Me.rdbJzIntvRes0.Text = "320x200 - 8 bits"
        Me.rdbJzIntvRes0.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes5
        '
        Me.rdbJzIntvRes5.AutoSize = True
        Me.rdbJzIntvRes5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes5.Location = New System.Drawing.Point(16, 144)
        Me.rdbJzIntvRes5.Name = "rdbJzIntvRes5"
        Me.rdbJzIntvRes5.Size = New System.Drawing.Size(145, 20)
        Me.rdbJzIntvRes5.TabIndex = 5
        Me.rdbJzIntvRes5.Text = "800x400 - 16 bits"
        Me.rdbJzIntvRes5.UseVisualStyleBackColor = True
        '
        'chkJzIntvFullscreen
        '
        Me.chkJzIntvFullscreen.AutoSize = True
        Me.chkJzIntvFullscreen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkJzIntvFullscreen.Location = New System.Drawing.Point(16, 232)
        Me.chkJzIntvFullscreen.Name = "chkJzIntvFullscreen"
        Me.chkJzIntvFullscreen.Size = New System.Drawing.Size(97, 20)
        Me.chkJzIntvFullscreen.TabIndex = 8
        Me.chkJzIntvFullscreen.Text = "Tela cheia"
        Me.chkJzIntvFullscreen.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes4
        '
        Me.rdbJzIntvRes4.AutoSize = True
        Me.rdbJzIntvRes4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes4.Location = New System.Drawing.Point(16, 120)
        Me.rdbJzIntvRes4.Name = "rdbJzIntvRes4"
        Me.rdbJzIntvRes4.Size = New System.Drawing.Size(152, 20)
        Me.rdbJzIntvRes4.TabIndex = 4
        Me.rdbJzIntvRes4.Text = "1680x1050 - 8 bits"
        Me.rdbJzIntvRes4.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes1
        '
        Me.rdbJzIntvRes1.AutoSize = True
        Me.rdbJzIntvRes1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes1.Location = New System.Drawing.Point(16, 48)
        Me.rdbJzIntvRes1.Name = "rdbJzIntvRes1"
        Me.rdbJzIntvRes1.Size = New System.Drawing.Size(138, 20)
        Me.rdbJzIntvRes1.TabIndex = 1
        Me.rdbJzIntvRes1.Text = "640x480 - 8 bits"
        Me.rdbJzIntvRes1.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes3
        '
        Me.rdbJzIntvRes3.AutoSize = True
        Me.rdbJzIntvRes3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes3.Location = New System.Drawing.Point(16, 96)
        Me.rdbJzIntvRes3.Name = "rdbJzIntvRes3"
        Me.rdbJzIntvRes3.Size = New System.Drawing.Size(145, 20)
        Me.rdbJzIntvRes3.TabIndex = 3
        Me.rdbJzIntvRes3.Text = "1024x768 - 8 bits"
        Me.rdbJzIntvRes3.UseVisualStyleBackColor = True
        '
        'rdbJzIntvRes2
        '
        Me.rdbJzIntvRes2.AutoSize = True
        Me.rdbJzIntvRes2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbJzIntvRes2.Location = New System.Drawing.Point(16, 72)
        Me.rdbJzIntvRes2.Name = "rdbJzIntvRes2"
        Me.rdbJzIntvRes2.Size = New System.Drawing.Size(145, 20)
        Me.rdbJzIntvRes2.TabIndex = 2
        Me.rdbJzIntvRes2.Text = "320x240 - 16 bits"
        Me.rdbJzIntvRes2.UseVisualStyleBackColor = True
        '
        'tabConfigGeral
        '
        Me.tabConfigGeral.BackColor = System.Drawing.Color.Transparent
        Me.tabConfigGeral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabConfigGeral.Controls.Add(Me.grpOpcoes)
        Me.tabConfigGeral.Controls.Add(Me.grpIdioma)
        Me.tabConfigGeral.Location = New System.Drawing.Point(4, 28)
        Me.tabConfigGeral.Name = "tabConfigGeral"
        Me.tabConfigGeral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfigGeral.Size = New System.Drawing.Size(568, 413)
        Me.tabConfigGeral.TabIndex = 0
        Me.tabConfigGeral.Text = " Geral "
        '
        'grpOpcoes
        '
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes7)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes1)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes2a)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes6)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes5)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes2)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes3)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes4)
        Me.grpOpcoes.Controls.Add(Me.chkOpcoes0)
        Me.grpOpcoes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpOpcoes.Location = New System.Drawing.Point(256, 16)
        Me.grpOpcoes.Name = "grpOpcoes"
        Me.grpOpcoes.Size = New System.Drawing.Size(288, 256)
        Me.grpOpcoes.TabIndex = 1
        Me.grpOpcoes.TabStop = False
        Me.grpOpcoes.Text = "Opções"
        '
        'chkOpcoes7
        '
        Me.chkOpcoes7.AutoSize = True
        Me.chkOpcoes7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes7.Location = New System.Drawing.Point(16, 120)
        Me.chkOpcoes7.Name = "chkOpcoes7"
        Me.chkOpcoes7.Size = New System.Drawing.Size(181, 20)
        Me.chkOpcoes7.TabIndex = 4
        Me.chkOpcoes7.Text = "Espaçamento automático"
        Me.chkOpcoes7.UseVisualStyleBackColor = True
        '
        'chkOpcoes1
        '
        Me.chkOpcoes1.AutoSize = True
        Me.chkOpcoes1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes1.Location = New System.Drawing.Point(16, 48)
        Me.chkOpcoes1.Name = "chkOpcoes1"
        Me.chkOpcoes1.Size = New System.Drawing.Size(188, 20)
        Me.chkOpcoes1.TabIndex = 1
        Me.chkOpcoes1.Text = "Autoindentar Caracteres"
        Me.chkOpcoes1.UseVisualStyleBackColor = True
        '
        'chkOpcoes2a
        '
        Me.chkOpcoes2a.AutoSize = True
        Me.chkOpcoes2a.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes2a.Location = New System.Drawing.Point(32, 96)
        Me.chkOpcoes2a.Name = "chkOpcoes2a"
        Me.chkOpcoes2a.Size = New System.Drawing.Size(111, 20)
        Me.chkOpcoes2a.TabIndex = 3
        Me.chkOpcoes2a.Text = "Utilizar TAB"
        Me.chkOpcoes2a.UseVisualStyleBackColor = True
        '
        'chkOpcoes6
        '
        Me.chkOpcoes6.AutoSize = True
        Me.chkOpcoes6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes6.Location = New System.Drawing.Point(16, 216)
        Me.chkOpcoes6.Name = "chkOpcoes6"
        Me.chkOpcoes6.Size = New System.Drawing.Size(160, 20)
        Me.chkOpcoes6.TabIndex = 8
        Me.chkOpcoes6.Text = "Bookmark Automático"
        Me.chkOpcoes6.UseVisualStyleBackColor = True
        '
        'chkOpcoes5
        '
        Me.chkOpcoes5.AutoSize = True
        Me.chkOpcoes5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes5.Location = New System.Drawing.Point(16, 192)
        Me.chkOpcoes5.Name = "chkOpcoes5"
        Me.chkOpcoes5.Size = New System.Drawing.Size(125, 20)
        Me.chkOpcoes5.TabIndex = 7
        Me.chkOpcoes5.Text = "Maximizar Tela"
        Me.chkOpcoes5.UseVisualStyleBackColor = True
        '
        'chkOpcoes2
        '
        Me.chkOpcoes2.AutoSize = True
        Me.chkOpcoes2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes2.Location = New System.Drawing.Point(16, 72)
        Me.chkOpcoes2.Name = "chkOpcoes2"
        Me.chkOpcoes2.Size = New System.Drawing.Size(181, 20)
        Me.chkOpcoes2.TabIndex = 2
        Me.chkOpcoes2.Text = "Autocompletar Comandos"
        Me.chkOpcoes2.UseVisualStyleBackColor = True
        '
        'chkOpcoes3
        '
        Me.chkOpcoes3.AutoSize = True
        Me.chkOpcoes3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes3.Location = New System.Drawing.Point(16, 144)
        Me.chkOpcoes3.Name = "chkOpcoes3"
        Me.chkOpcoes3.Size = New System.Drawing.Size(146, 20)
        Me.chkOpcoes3.TabIndex = 5
        Me.chkOpcoes3.Text = "Quebra automática"
        Me.chkOpcoes3.UseVisualStyleBackColor = True
        '
        'chkOpcoes4
        '
        Me.chkOpcoes4.AutoSize = True
        Me.chkOpcoes4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes4.Location = New System.Drawing.Point(16, 168)
        Me.chkOpcoes4.Name = "chkOpcoes4"
        Me.chkOpcoes4.Size = New System.Drawing.Size(118, 20)
        Me.chkOpcoes4.TabIndex = 6
        Me.chkOpcoes4.Text = "Realçar Linha"
        Me.chkOpcoes4.UseVisualStyleBackColor = True
        '
        'chkOpcoes0
        '
        Me.chkOpcoes0.AutoSize = True
        Me.chkOpcoes0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOpcoes0.Location = New System.Drawing.Point(16, 24)
        Me.chkOpcoes0.Name = "chkOpcoes0"
        Me.chkOpcoes0.Size = New System.Drawing.Size(174, 20)
        Me.chkOpcoes0.TabIndex = 0
        Me.chkOpcoes0.Text = "Autoindentar Comandos"
        Me.chkOpcoes0.UseVisualStyleBackColor = True
        '
        'grpIdioma
        '
        Me.grpIdioma.Controls.Add(Me.rdbIdioma5)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma4)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma3)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma2)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma1)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma0)
        Me.grpIdioma.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpIdioma.Location = New System.Drawing.Point(16, 16)
        Me.grpIdioma.Name = "grpIdioma"
        Me.grpIdioma.Size = New System.Drawing.Size(216, 256)
        Me.grpIdioma.TabIndex = 0
        Me.grpIdioma.TabStop = False
        Me.grpIdioma.Text = "Idioma"
        '
        'rdbIdioma5
        '
        Me.rdbIdioma5.AutoSize = True
        Me.rdbIdioma5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma5.Location = New System.Drawing.Point(16, 144)
        Me.rdbIdioma5.Name = "rdbIdioma5"
        Me.rdbIdioma5.Size = New System.Drawing.Size(68, 20)
        Me.rdbIdioma5.TabIndex = 5
        Me.rdbIdioma5.Text = "Alemão"
        Me.rdbIdioma5.UseVisualStyleBackColor = True
        '
        'rdbIdioma4
        '
        Me.rdbIdioma4.AutoSize = True
        Me.rdbIdioma4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma4.Location = New System.Drawing.Point(16, 120)
        Me.rdbIdioma4.Name = "rdbIdioma4"
        Me.rdbIdioma4.Size = New System.Drawing.Size(82, 20)
        Me.rdbIdioma4.TabIndex = 4
        Me.rdbIdioma4.Text = "Italiano"
        Me.rdbIdioma4.UseVisualStyleBackColor = True
        '
        'rdbIdioma3
        '
        Me.rdbIdioma3.AutoSize = True
        Me.rdbIdioma3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma3.Location = New System.Drawing.Point(16, 96)
        Me.rdbIdioma3.Name = "rdbIdioma3"
        Me.rdbIdioma3.Size = New System.Drawing.Size(75, 20)
        Me.rdbIdioma3.TabIndex = 3
        Me.rdbIdioma3.Text = "Francês"
        Me.rdbIdioma3.UseVisualStyleBackColor = True
        '
        'rdbIdioma2
        '
        Me.rdbIdioma2.AutoSize = True
        Me.rdbIdioma2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma2.Location = New System.Drawing.Point(16, 72)
        Me.rdbIdioma2.Name = "rdbIdioma2"
        Me.rdbIdioma2.Size = New System.Drawing.Size(82, 20)
        Me.rdbIdioma2.TabIndex = 2
        Me.rdbIdioma2.Text = "Espanhol"
        Me.rdbIdioma2.UseVisualStyleBackColor = True
        '
        'rdbIdioma1
        '
        Me.rdbIdioma1.AutoSize = True
        Me.rdbIdioma1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma1.Location = New System.Drawing.Point(16, 48)
        Me.rdbIdioma1.Name = "rdbIdioma1"
        Me.rdbIdioma1.Size = New System.Drawing.Size(152, 20)
        Me.rdbIdioma1.TabIndex = 1
        Me.rdbIdioma1.Text = "Português (Brasil)"
        Me.rdbIdioma1.UseVisualStyleBackColor = True
        '
        'rdbIdioma0
        '
        Me.rdbIdioma0.AutoSize = True
        Me.rdbIdioma0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma0.Location = New System.Drawing.Point(16, 24)
        Me.rdbIdioma0.Name = "rdbIdioma0"
        Me.rdbIdioma0.Size = New System.Drawing.Size(68, 20)
        Me.rdbIdioma0.TabIndex = 0
        Me.rdbIdioma0.Text = "Inglês"
        Me.rdbIdioma0.UseVisualStyleBackColor = True
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.tabConfigGeral)
        Me.tabConfig.Controls.Add(Me.tabConfigCores)
        Me.tabConfig.Controls.Add(Me.tabConfigJzintv)
        Me.tabConfig.Location = New System.Drawing.Point(16, 40)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Padding = New System.Drawing.Point(10, 5)
        Me.tabConfig.SelectedIndex = 0
        Me.tabConfig.Size = New System.Drawing.Size(576, 445)
        Me.tabConfig.TabIndex = 1
        '
        'tabConfigCores
        '
        Me.tabConfigCores.BackColor = System.Drawing.Color.Transparent
        Me.tabConfigCores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabConfigCores.Controls.Add(Me.grpCoresDark)
        Me.tabConfigCores.Controls.Add(Me.grpCoresLight)
        Me.tabConfigCores.Location = New System.Drawing.Point(4, 28)
        Me.tabConfigCores.Name = "tabConfigCores"
        Me.tabConfigCores.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfigCores.Size = New System.Drawing.Size(568, 413)
        Me.tabConfigCores.TabIndex = 3
        Me.tabConfigCores.Text = " Cores "
        '
        'grpCoresDark
        '
        Me.grpCoresDark.Controls.Add(Me.picCorB6)
        Me.grpCoresDark.Controls.Add(Me.btnCorB6)
        Me.grpCoresDark.Controls.Add(Me.btnCorB1)
        Me.grpCoresDark.Controls.Add(Me.rdbCor2)
        Me.grpCoresDark.Controls.Add(Me.btnCorB0)
        Me.grpCoresDark.Controls.Add(Me.picCorB1)
        Me.grpCoresDark.Controls.Add(Me.btnCorB2)
        Me.grpCoresDark.Controls.Add(Me.picCorB5)
        Me.grpCoresDark.Controls.Add(Me.picCorB2)
        Me.grpCoresDark.Controls.Add(Me.btnCorB5)
        Me.grpCoresDark.Controls.Add(Me.btnCorB3)
        Me.grpCoresDark.Controls.Add(Me.picCorB4)
        Me.grpCoresDark.Controls.Add(Me.picCorB3)
        Me.grpCoresDark.Controls.Add(Me.btnCorB4)
        Me.grpCoresDark.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCoresDark.Location = New System.Drawing.Point(296, 16)
        Me.grpCoresDark.Name = "grpCoresDark"
        Me.grpCoresDark.Size = New System.Drawing.Size(248, 272)
        Me.grpCoresDark.TabIndex = 1
        Me.grpCoresDark.TabStop = False
        '
        'picCorB6
        '
        Me.picCorB6.BackColor = System.Drawing.Color.Transparent
        Me.picCorB6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB6.Enabled = False
        Me.picCorB6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB6.Location = New System.Drawing.Point(152, 224)
        Me.picCorB6.Name = "picCorB6"
        Me.picCorB6.Size = New System.Drawing.Size(80, 24)
        Me.picCorB6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB6.TabIndex = 31
        Me.picCorB6.TabStop = False
        Me.picCorB6.Tag = "0"
        '
        'btnCorB6
        '
        Me.btnCorB6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB6.Location = New System.Drawing.Point(16, 224)
        Me.btnCorB6.Name = "btnCorB6"
        Me.btnCorB6.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB6.TabIndex = 7
        Me.btnCorB6.Text = "Destacar"
        Me.btnCorB6.UseVisualStyleBackColor = True
        '
        'btnCorB1
        '
        Me.btnCorB1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB1.Location = New System.Drawing.Point(16, 64)
        Me.btnCorB1.Name = "btnCorB1"
        Me.btnCorB1.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB1.TabIndex = 2
        Me.btnCorB1.Text = "Seleção"
        Me.btnCorB1.UseVisualStyleBackColor = True
        '
        'rdbCor2
        '
        Me.rdbCor2.AutoSize = True
        Me.rdbCor2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCor2.Location = New System.Drawing.Point(16, 24)
        Me.rdbCor2.Name = "rdbCor2"
        Me.rdbCor2.Size = New System.Drawing.Size(103, 20)
        Me.rdbCor2.TabIndex = 0
        Me.rdbCor2.Text = "Modo Escuro"
        Me.rdbCor2.UseVisualStyleBackColor = True
        '
        'btnCorB0
        '
        Me.btnCorB0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB0.Location = New System.Drawing.Point(152, 24)
        Me.btnCorB0.Name = "btnCorB0"
        Me.btnCorB0.Size = New System.Drawing.Size(80, 24)
        Me.btnCorB0.TabIndex = 1
        Me.btnCorB0.Text = "Padrão"
        Me.btnCorB0.UseVisualStyleBackColor = True
        '
        'picCorB1
        '
        Me.picCorB1.BackColor = System.Drawing.Color.Transparent
        Me.picCorB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB1.Enabled = False
        Me.picCorB1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB1.Location = New System.Drawing.Point(152, 64)
        Me.picCorB1.Name = "picCorB1"
        Me.picCorB1.Size = New System.Drawing.Size(80, 24)
        Me.picCorB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB1.TabIndex = 19
        Me.picCorB1.TabStop = False
        Me.picCorB1.Tag = "0"
        '
        'btnCorB2
        '
        Me.btnCorB2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB2.Location = New System.Drawing.Point(16, 96)
        Me.btnCorB2.Name = "btnCorB2"
        Me.btnCorB2.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB2.TabIndex = 3
        Me.btnCorB2.Text = "Texto"
        Me.btnCorB2.UseVisualStyleBackColor = True
        '
        'picCorB5
        '
        Me.picCorB5.BackColor = System.Drawing.Color.Transparent
        Me.picCorB5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB5.Enabled = False
        Me.picCorB5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB5.Location = New System.Drawing.Point(152, 192)
        Me.picCorB5.Name = "picCorB5"
        Me.picCorB5.Size = New System.Drawing.Size(80, 24)
        Me.picCorB5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB5.TabIndex = 27
        Me.picCorB5.TabStop = False
        Me.picCorB5.Tag = "0"
        '
        'picCorB2
        '
        Me.picCorB2.BackColor = System.Drawing.Color.Transparent
        Me.picCorB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB2.Enabled = False
        Me.picCorB2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB2.Location = New System.Drawing.Point(152, 96)
        Me.picCorB2.Name = "picCorB2"
        Me.picCorB2.Size = New System.Drawing.Size(80, 24)
        Me.picCorB2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB2.TabIndex = 21
        Me.picCorB2.TabStop = False
        Me.picCorB2.Tag = "0"
        '
        'btnCorB5
        '
        Me.btnCorB5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB5.Location = New System.Drawing.Point(16, 192)
        Me.btnCorB5.Name = "btnCorB5"
        Me.btnCorB5.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB5.TabIndex = 6
        Me.btnCorB5.Text = "Comentário"
        Me.btnCorB5.UseVisualStyleBackColor = True
        '
        'btnCorB3
        '
        Me.btnCorB3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB3.Location = New System.Drawing.Point(16, 128)
        Me.btnCorB3.Name = "btnCorB3"
        Me.btnCorB3.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB3.TabIndex = 4
        Me.btnCorB3.Text = "Número"
        Me.btnCorB3.UseVisualStyleBackColor = True
        '
        'picCorB4
        '
        Me.picCorB4.BackColor = System.Drawing.Color.Transparent
        Me.picCorB4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB4.Enabled = False
        Me.picCorB4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB4.Location = New System.Drawing.Point(152, 160)
        Me.picCorB4.Name = "picCorB4"
        Me.picCorB4.Size = New System.Drawing.Size(80, 24)
        Me.picCorB4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB4.TabIndex = 25
        Me.picCorB4.TabStop = False
        Me.picCorB4.Tag = "0"
        '
        'picCorB3
        '
        Me.picCorB3.BackColor = System.Drawing.Color.Transparent
        Me.picCorB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorB3.Enabled = False
        Me.picCorB3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorB3.Location = New System.Drawing.Point(152, 128)
        Me.picCorB3.Name = "picCorB3"
        Me.picCorB3.Size = New System.Drawing.Size(80, 24)
        Me.picCorB3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorB3.TabIndex = 23
        Me.picCorB3.TabStop = False
        Me.picCorB3.Tag = "0"
        '
        'btnCorB4
        '
        Me.btnCorB4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorB4.Location = New System.Drawing.Point(16, 160)
        Me.btnCorB4.Name = "btnCorB4"
        Me.btnCorB4.Size = New System.Drawing.Size(120, 24)
        Me.btnCorB4.TabIndex = 5
        Me.btnCorB4.Text = "Palavra-chave"
        Me.btnCorB4.UseVisualStyleBackColor = True
        '
        'grpCoresLight
        '
        Me.grpCoresLight.Controls.Add(Me.picCorA6)
        Me.grpCoresLight.Controls.Add(Me.btnCorA6)
        Me.grpCoresLight.Controls.Add(Me.rdbCor1)
        Me.grpCoresLight.Controls.Add(Me.btnCorA1)
        Me.grpCoresLight.Controls.Add(Me.btnCorA0)
        Me.grpCoresLight.Controls.Add(Me.picCorA1)
        Me.grpCoresLight.Controls.Add(Me.btnCorA2)
        Me.grpCoresLight.Controls.Add(Me.picCorA5)
        Me.grpCoresLight.Controls.Add(Me.picCorA2)
        Me.grpCoresLight.Controls.Add(Me.btnCorA5)
        Me.grpCoresLight.Controls.Add(Me.btnCorA3)
        Me.grpCoresLight.Controls.Add(Me.picCorA4)
        Me.grpCoresLight.Controls.Add(Me.picCorA3)
        Me.grpCoresLight.Controls.Add(Me.btnCorA4)
        Me.grpCoresLight.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCoresLight.Location = New System.Drawing.Point(16, 16)
        Me.grpCoresLight.Name = "grpCoresLight"
        Me.grpCoresLight.Size = New System.Drawing.Size(248, 272)
        Me.grpCoresLight.TabIndex = 0
        Me.grpCoresLight.TabStop = False
        '
        'picCorA6
        '
        Me.picCorA6.BackColor = System.Drawing.Color.Transparent
        Me.picCorA6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA6.Enabled = False
        Me.picCorA6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA6.Location = New System.Drawing.Point(152, 224)
        Me.picCorA6.Name = "picCorA6"
        Me.picCorA6.Size = New System.Drawing.Size(80, 24)
        Me.picCorA6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA6.TabIndex = 29
        Me.picCorA6.TabStop = False
        Me.picCorA6.Tag = "0"
        '
        'btnCorA6
        '
        Me.btnCorA6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA6.Location = New System.Drawing.Point(16, 224)
        Me.btnCorA6.Name = "btnCorA6"
        Me.btnCorA6.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA6.TabIndex = 7
        Me.btnCorA6.Text = "Destacar"
        Me.btnCorA6.UseVisualStyleBackColor = True
        '
        'rdbCor1
        '
        Me.rdbCor1.AutoSize = True
        Me.rdbCor1.Checked = True
        Me.rdbCor1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbCor1.Location = New System.Drawing.Point(16, 24)
        Me.rdbCor1.Name = "rdbCor1"
        Me.rdbCor1.Size = New System.Drawing.Size(96, 20)
        Me.rdbCor1.TabIndex = 0
        Me.rdbCor1.TabStop = True
        Me.rdbCor1.Text = "Modo Claro"
        Me.rdbCor1.UseVisualStyleBackColor = True
        '
        'btnCorA1
        '
        Me.btnCorA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA1.Location = New System.Drawing.Point(16, 64)
        Me.btnCorA1.Name = "btnCorA1"
        Me.btnCorA1.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA1.TabIndex = 2
        Me.btnCorA1.Text = "Seleção"
        Me.btnCorA1.UseVisualStyleBackColor = True
        '
        'btnCorA0
        '
        Me.btnCorA0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA0.Location = New System.Drawing.Point(152, 24)
        Me.btnCorA0.Name = "btnCorA0"
        Me.btnCorA0.Size = New System.Drawing.Size(80, 24)
        Me.btnCorA0.TabIndex = 1
        Me.btnCorA0.Text = "Padrão"
        Me.btnCorA0.UseVisualStyleBackColor = True
        '
        'picCorA1
        '
        Me.picCorA1.BackColor = System.Drawing.Color.Transparent
        Me.picCorA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA1.Enabled = False
        Me.picCorA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA1.Location = New System.Drawing.Point(152, 64)
        Me.picCorA1.Name = "picCorA1"
        Me.picCorA1.Size = New System.Drawing.Size(80, 24)
        Me.picCorA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA1.TabIndex = 19
        Me.picCorA1.TabStop = False
        Me.picCorA1.Tag = "0"
        '
        'btnCorA2
        '
        Me.btnCorA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA2.Location = New System.Drawing.Point(16, 96)
        Me.btnCorA2.Name = "btnCorA2"
        Me.btnCorA2.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA2.TabIndex = 3
        Me.btnCorA2.Text = "Texto"
        Me.btnCorA2.UseVisualStyleBackColor = True
        '
        'picCorA5
        '
        Me.picCorA5.BackColor = System.Drawing.Color.Transparent
        Me.picCorA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA5.Enabled = False
        Me.picCorA5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA5.Location = New System.Drawing.Point(152, 192)
        Me.picCorA5.Name = "picCorA5"
        Me.picCorA5.Size = New System.Drawing.Size(80, 24)
        Me.picCorA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA5.TabIndex = 27
        Me.picCorA5.TabStop = False
        Me.picCorA5.Tag = "0"
        '
        'picCorA2
        '
        Me.picCorA2.BackColor = System.Drawing.Color.Transparent
        Me.picCorA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA2.Enabled = False
        Me.picCorA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA2.Location = New System.Drawing.Point(152, 96)
        Me.picCorA2.Name = "picCorA2"
        Me.picCorA2.Size = New System.Drawing.Size(80, 24)
        Me.picCorA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA2.TabIndex = 21
        Me.picCorA2.TabStop = False
        Me.picCorA2.Tag = "0"
        '
        'btnCorA5
        '
        Me.btnCorA5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA5.Location = New System.Drawing.Point(16, 192)
        Me.btnCorA5.Name = "btnCorA5"
        Me.btnCorA5.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA5.TabIndex = 6
        Me.btnCorA5.Text = "Comentário"
        Me.btnCorA5.UseVisualStyleBackColor = True
        '
        'btnCorA3
        '
        Me.btnCorA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA3.Location = New System.Drawing.Point(16, 128)
        Me.btnCorA3.Name = "btnCorA3"
        Me.btnCorA3.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA3.TabIndex = 4
        Me.btnCorA3.Text = "Número"
        Me.btnCorA3.UseVisualStyleBackColor = True
        '
        'picCorA4
        '
        Me.picCorA4.BackColor = System.Drawing.Color.Transparent
        Me.picCorA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA4.Enabled = False
        Me.picCorA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA4.Location = New System.Drawing.Point(152, 160)
        Me.picCorA4.Name = "picCorA4"
        Me.picCorA4.Size = New System.Drawing.Size(80, 24)
        Me.picCorA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA4.TabIndex = 25
        Me.picCorA4.TabStop = False
        Me.picCorA4.Tag = "0"
        '
        'picCorA3
        '
        Me.picCorA3.BackColor = System.Drawing.Color.Transparent
        Me.picCorA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorA3.Enabled = False
        Me.picCorA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCorA3.Location = New System.Drawing.Point(152, 128)
        Me.picCorA3.Name = "picCorA3"
        Me.picCorA3.Size = New System.Drawing.Size(80, 24)
        Me.picCorA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorA3.TabIndex = 23
        Me.picCorA3.TabStop = False
        Me.picCorA3.Tag = "0"
        '
        'btnCorA4
        '
        Me.btnCorA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCorA4.Location = New System.Drawing.Point(16, 160)
        Me.btnCorA4.Name = "btnCorA4"
        Me.btnCorA4.Size = New System.Drawing.Size(120, 24)
        Me.btnCorA4.TabIndex = 5
        Me.btnCorA4.Text = "Palavra-chave"
        Me.btnCorA4.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 501)
        Me.Controls.Add(Me.tabConfig)
        Me.Controls.Add(Me.menBotoesConfig)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Configuração"
        Me.menBotoesConfig.ResumeLayout(False)
        Me.menBotoesConfig.PerformLayout()
        Me.tabConfigJzintv.ResumeLayout(False)
        Me.grpJzIntvPaleta.ResumeLayout(False)
        Me.grpJzIntvPaleta.PerformLayout()
        Me.grpJzIntvModo.ResumeLayout(False)
        Me.grpJzIntvModo.PerformLayout()
        Me.grpJzIntvCache.ResumeLayout(False)
        Me.grpJzIntvCache.PerformLayout()
        Me.grpJzIntvRes.ResumeLayout(False)
        Me.grpJzIntvRes.PerformLayout()
        Me.tabConfigGeral.ResumeLayout(False)
        Me.grpOpcoes.ResumeLayout(False)
        Me.grpOpcoes.PerformLayout()
        Me.grpIdioma.ResumeLayout(False)
        Me.grpIdioma.PerformLayout()
        Me.tabConfig.ResumeLayout(False)
        Me.tabConfigCores.ResumeLayout(False)
        Me.grpCoresDark.ResumeLayout(False)
        Me.grpCoresDark.PerformLayout()
        CType(Me.picCorB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorB3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCoresLight.ResumeLayout(False)
        Me.grpCoresLight.PerformLayout()
        CType(Me.picCorA6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorA3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menBotoesConfig As System.Windows.Forms.ToolStrip
    Friend WithEvents btnMenuConfigSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuConfigSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents menSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabConfigJzintv As System.Windows.Forms.TabPage
    Friend WithEvents grpJzIntvCache As System.Windows.Forms.GroupBox
    Friend WithEvents rdbJzIntvCache3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvCache0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvCache2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvCache1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpJzIntvRes As System.Windows.Forms.GroupBox
    Friend WithEvents rdbJzIntvRes7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes5 As System.Windows.Forms.RadioButton
    Friend WithEvents chkJzIntvFullscreen As System.Windows.Forms.CheckBox
    Friend WithEvents rdbJzIntvRes4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvRes2 As System.Windows.Forms.RadioButton
    Friend WithEvents tabConfigGeral As System.Windows.Forms.TabPage
    Friend WithEvents grpOpcoes As System.Windows.Forms.GroupBox
    Friend WithEvents chkOpcoes6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes0 As System.Windows.Forms.CheckBox
    Friend WithEvents grpIdioma As System.Windows.Forms.GroupBox
    Friend WithEvents rdbIdioma5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma0 As System.Windows.Forms.RadioButton
    Friend WithEvents tabConfig As System.Windows.Forms.TabControl
    Friend WithEvents tabConfigCores As System.Windows.Forms.TabPage
    Friend WithEvents dlgCores As System.Windows.Forms.ColorDialog
    Friend WithEvents btnCorA1 As System.Windows.Forms.Button
    Friend WithEvents picCorA1 As System.Windows.Forms.PictureBox
    Friend WithEvents picCorA5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorA5 As System.Windows.Forms.Button
    Friend WithEvents picCorA4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorA4 As System.Windows.Forms.Button
    Friend WithEvents picCorA3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorA3 As System.Windows.Forms.Button
    Friend WithEvents picCorA2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorA2 As System.Windows.Forms.Button
    Friend WithEvents btnCorA0 As System.Windows.Forms.Button
    Friend WithEvents rdbCor2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCor1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpCoresLight As System.Windows.Forms.GroupBox
    Friend WithEvents grpCoresDark As System.Windows.Forms.GroupBox
    Friend WithEvents btnCorB1 As System.Windows.Forms.Button
    Friend WithEvents btnCorB0 As System.Windows.Forms.Button
    Friend WithEvents picCorB1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorB2 As System.Windows.Forms.Button
    Friend WithEvents picCorB5 As System.Windows.Forms.PictureBox
    Friend WithEvents picCorB2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorB5 As System.Windows.Forms.Button
    Friend WithEvents btnCorB3 As System.Windows.Forms.Button
    Friend WithEvents picCorB4 As System.Windows.Forms.PictureBox
    Friend WithEvents picCorB3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorB4 As System.Windows.Forms.Button
    Friend WithEvents grpJzIntvModo As System.Windows.Forms.GroupBox
    Friend WithEvents rdbJzIntvModo0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvModo1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkOpcoes2a As System.Windows.Forms.CheckBox
    Friend WithEvents picCorA6 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorA6 As System.Windows.Forms.Button
    Friend WithEvents picCorB6 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCorB6 As System.Windows.Forms.Button
    Friend WithEvents chkOpcoes1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcoes7 As System.Windows.Forms.CheckBox
    Friend WithEvents grpJzIntvPaleta As System.Windows.Forms.GroupBox
    Friend WithEvents rdbJzIntvPaleta0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvPaleta1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvPaleta3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbJzIntvPaleta2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtJzIntvPaleta3 As System.Windows.Forms.TextBox
    Friend WithEvents btnJzIntvPaleta3 As System.Windows.Forms.Button
End Class
