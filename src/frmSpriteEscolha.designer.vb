<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpriteEscolha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpriteEscolha))
        Me.menBotoesSpriteEscolha = New System.Windows.Forms.ToolStrip()
        Me.btnMenuSpriteEscolhaOk = New System.Windows.Forms.ToolStripButton()
        Me.btnMenuSpriteEscolhaCancela = New System.Windows.Forms.ToolStripButton()
        Me.grpSpriteEscolha = New System.Windows.Forms.GroupBox()
        Me.chkSpriteY16line = New System.Windows.Forms.CheckBox()
        Me.lblSpriteNumero = New System.Windows.Forms.Label()
        Me.cmbSpriteNumero = New System.Windows.Forms.ComboBox()
        Me.chkSpriteYFlipY = New System.Windows.Forms.CheckBox()
        Me.chkSpriteYFlipX = New System.Windows.Forms.CheckBox()
        Me.lblSpriteYSize = New System.Windows.Forms.Label()
        Me.cmbSpriteYSize = New System.Windows.Forms.ComboBox()
        Me.chkSpriteXDoubleX = New System.Windows.Forms.CheckBox()
        Me.chkSpriteXVisibility = New System.Windows.Forms.CheckBox()
        Me.chkSpriteXInteraction = New System.Windows.Forms.CheckBox()
        Me.picSpriteEscolhaCor = New System.Windows.Forms.PictureBox()
        Me.lblSpriteOutrosColor = New System.Windows.Forms.Label()
        Me.chkSpriteOutrosStack = New System.Windows.Forms.CheckBox()
        Me.pnlSpriteEscolhaIcones = New System.Windows.Forms.Panel()
        Me.picSpriteEscolhaIcones = New System.Windows.Forms.PictureBox()
        Me.lstSpriteCaptura = New System.Windows.Forms.ListBox()
        Me.menBotoesSpriteEscolha.SuspendLayout()
        Me.grpSpriteEscolha.SuspendLayout()
        CType(Me.picSpriteEscolhaCor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSpriteEscolhaIcones.SuspendLayout()
        CType(Me.picSpriteEscolhaIcones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menBotoesSpriteEscolha
        '
        Me.menBotoesSpriteEscolha.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesSpriteEscolha.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesSpriteEscolha.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMenuSpriteEscolhaOk, Me.btnMenuSpriteEscolhaCancela})
        Me.menBotoesSpriteEscolha.Location = New System.Drawing.Point(0, 0)
        Me.menBotoesSpriteEscolha.Name = "menBotoesSpriteEscolha"
        Me.menBotoesSpriteEscolha.Size = New System.Drawing.Size(603, 29)
        Me.menBotoesSpriteEscolha.TabIndex = 0
        Me.menBotoesSpriteEscolha.Text = "Menu"
        '
        'btnMenuSpriteEscolhaOk
        '
        Me.btnMenuSpriteEscolhaOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuSpriteEscolhaOk.Image = CType(resources.GetObject("btnMenuSpriteEscolhaOk.Image"), System.Drawing.Image)
        Me.btnMenuSpriteEscolhaOk.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMenuSpriteEscolhaOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuSpriteEscolhaOk.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.btnMenuSpriteEscolhaOk.Name = "btnMenuSpriteEscolhaOk"
        Me.btnMenuSpriteEscolhaOk.Size = New System.Drawing.Size(26, 26)
        Me.btnMenuSpriteEscolhaOk.Text = "Confirmar"
        '
        'btnMenuSpriteEscolhaCancela
        '
        Me.btnMenuSpriteEscolhaCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMenuSpriteEscolhaCancela.Image = CType(resources.GetObject("btnMenuSpriteEscolhaCancela.Image"), System.Drawing.Image)
        Me.btnMenuSpriteEscolhaCancela.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnMenuSpriteEscolhaCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMenuSpriteEscolhaCancela.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.btnMenuSpriteEscolhaCancela.Name = "btnMenuSpriteEscolhaCancela"
        Me.btnMenuSpriteEscolhaCancela.Size = New System.Drawing.Size(26, 26)
        Me.btnMenuSpriteEscolhaCancela.Text = "Cancelar"
        '
        'grpSpriteEscolha
        '
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteY16line)
        Me.grpSpriteEscolha.Controls.Add(Me.lblSpriteNumero)
        Me.grpSpriteEscolha.Controls.Add(Me.cmbSpriteNumero)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteYFlipY)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteYFlipX)
        Me.grpSpriteEscolha.Controls.Add(Me.lblSpriteYSize)
        Me.grpSpriteEscolha.Controls.Add(Me.cmbSpriteYSize)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteXDoubleX)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteXVisibility)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteXInteraction)
        Me.grpSpriteEscolha.Controls.Add(Me.picSpriteEscolhaCor)
        Me.grpSpriteEscolha.Controls.Add(Me.lblSpriteOutrosColor)
        Me.grpSpriteEscolha.Controls.Add(Me.chkSpriteOutrosStack)
        Me.grpSpriteEscolha.Location = New System.Drawing.Point(272, 32)
        Me.grpSpriteEscolha.Name = "grpSpriteEscolha"
        Me.grpSpriteEscolha.Size = New System.Drawing.Size(320, 200)
        Me.grpSpriteEscolha.TabIndex = 2
        Me.grpSpriteEscolha.TabStop = False
        '
        'chkSpriteY16line
        '
        Me.chkSpriteY16line.AutoSize = True
        Me.chkSpriteY16line.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteY16line.Location = New System.Drawing.Point(256, 176)
        Me.chkSpriteY16line.Name = "chkSpriteY16line"
        Me.chkSpriteY16line.Size = New System.Drawing.Size(54, 19)
        Me.chkSpriteY16line.TabIndex = 20
        Me.chkSpriteY16line.Text = "8x16"
        Me.chkSpriteY16line.UseVisualStyleBackColor = True
        Me.chkSpriteY16line.Visible = False
        '
        'lblSpriteNumero
        '
        Me.lblSpriteNumero.AutoSize = True
        Me.lblSpriteNumero.BackColor = System.Drawing.Color.Transparent
        Me.lblSpriteNumero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpriteNumero.Location = New System.Drawing.Point(16, 32)
        Me.lblSpriteNumero.Name = "lblSpriteNumero"
        Me.lblSpriteNumero.Size = New System.Drawing.Size(49, 15)
        Me.lblSpriteNumero.TabIndex = 0
        Me.lblSpriteNumero.Text = "Número"
        '
        'cmbSpriteNumero
        '
        Me.cmbSpriteNumero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpriteNumero.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSpriteNumero.FormattingEnabled = True
        Me.cmbSpriteNumero.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbSpriteNumero.Location = New System.Drawing.Point(96, 32)
        Me.cmbSpriteNumero.Name = "cmbSpriteNumero"
        Me.cmbSpriteNumero.Size = New System.Drawing.Size(56, 23)
        Me.cmbSpriteNumero.TabIndex = 1
        '
        'chkSpriteYFlipY
        '
        Me.chkSpriteYFlipY.AutoSize = True
        Me.chkSpriteYFlipY.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteYFlipY.Location = New System.Drawing.Point(200, 104)
        Me.chkSpriteYFlipY.Name = "chkSpriteYFlipY"
        Me.chkSpriteYFlipY.Size = New System.Drawing.Size(96, 19)
        Me.chkSpriteYFlipY.TabIndex = 8
        Me.chkSpriteYFlipY.Text = "Espelhar Y"
        Me.chkSpriteYFlipY.UseVisualStyleBackColor = True
        '
        'chkSpriteYFlipX
        '
        Me.chkSpriteYFlipX.AutoSize = True
        Me.chkSpriteYFlipX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteYFlipX.Location = New System.Drawing.Point(200, 80)
        Me.chkSpriteYFlipX.Name = "chkSpriteYFlipX"
        Me.chkSpriteYFlipX.Size = New System.Drawing.Size(96, 19)
        Me.chkSpriteYFlipX.TabIndex = 7
        Me.chkSpriteYFlipX.Text = "Espelhar X"
        Me.chkSpriteYFlipX.UseVisualStyleBackColor = True
        '
        'lblSpriteYSize
        '
        Me.lblSpriteYSize.AutoSize = True
        Me.lblSpriteYSize.BackColor = System.Drawing.Color.Transparent
        Me.lblSpriteYSize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpriteYSize.Location = New System.Drawing.Point(16, 64)
        Me.lblSpriteYSize.Name = "lblSpriteYSize"
        Me.lblSpriteYSize.Size = New System.Drawing.Size(70, 15)
        Me.lblSpriteYSize.TabIndex = 2
        Me.lblSpriteYSize.Text = "Tamanho Y"
        '
        'cmbSpriteYSize
        '
        Me.cmbSpriteYSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpriteYSize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSpriteYSize.FormattingEnabled = True
        Me.cmbSpriteYSize.Items.AddRange(New Object() {"0.5", "1", "2", "4"})
        Me.cmbSpriteYSize.Location = New System.Drawing.Point(96, 64)
        Me.cmbSpriteYSize.Name = "cmbSpriteYSize"
        Me.cmbSpriteYSize.Size = New System.Drawing.Size(56, 23)
        Me.cmbSpriteYSize.TabIndex = 3
        '
        'chkSpriteXDoubleX
        '
        Me.chkSpriteXDoubleX.AutoSize = True
        Me.chkSpriteXDoubleX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteXDoubleX.Location = New System.Drawing.Point(200, 128)
        Me.chkSpriteXDoubleX.Name = "chkSpriteXDoubleX"
        Me.chkSpriteXDoubleX.Size = New System.Drawing.Size(82, 19)
        Me.chkSpriteXDoubleX.TabIndex = 4
        Me.chkSpriteXDoubleX.Text = "Dobrar X"
        Me.chkSpriteXDoubleX.UseVisualStyleBackColor = True
        '
        'chkSpriteXVisibility
        '
        Me.chkSpriteXVisibility.AutoSize = True
        Me.chkSpriteXVisibility.Checked = True
        Me.chkSpriteXVisibility.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSpriteXVisibility.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteXVisibility.Location = New System.Drawing.Point(200, 56)
        Me.chkSpriteXVisibility.Name = "chkSpriteXVisibility"
        Me.chkSpriteXVisibility.Size = New System.Drawing.Size(75, 19)
        Me.chkSpriteXVisibility.TabIndex = 6
        Me.chkSpriteXVisibility.Text = "Visível"
        Me.chkSpriteXVisibility.UseVisualStyleBackColor = True
        '
        'chkSpriteXInteraction
        '
        Me.chkSpriteXInteraction.AutoSize = True
        Me.chkSpriteXInteraction.Checked = True
        Me.chkSpriteXInteraction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSpriteXInteraction.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteXInteraction.Location = New System.Drawing.Point(200, 32)
        Me.chkSpriteXInteraction.Name = "chkSpriteXInteraction"
        Me.chkSpriteXInteraction.Size = New System.Drawing.Size(75, 19)
        Me.chkSpriteXInteraction.TabIndex = 5
        Me.chkSpriteXInteraction.Text = "Colisão"
        Me.chkSpriteXInteraction.UseVisualStyleBackColor = True
        '
        'picSpriteEscolhaCor
        '
        Me.picSpriteEscolhaCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteEscolhaCor.Image = CType(resources.GetObject("picSpriteEscolhaCor.Image"), System.Drawing.Image)
        Me.picSpriteEscolhaCor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picSpriteEscolhaCor.Location = New System.Drawing.Point(16, 128)
        Me.picSpriteEscolhaCor.Name = "picSpriteEscolhaCor"
        Me.picSpriteEscolhaCor.Size = New System.Drawing.Size(162, 42)
        Me.picSpriteEscolhaCor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSpriteEscolhaCor.TabIndex = 5
        Me.picSpriteEscolhaCor.TabStop = False
        Me.picSpriteEscolhaCor.Tag = "0"
        '
        'lblSpriteOutrosColor
        '
        Me.lblSpriteOutrosColor.AutoSize = True
        Me.lblSpriteOutrosColor.BackColor = System.Drawing.Color.Transparent
        Me.lblSpriteOutrosColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpriteOutrosColor.Location = New System.Drawing.Point(16, 112)
        Me.lblSpriteOutrosColor.Name = "lblSpriteOutrosColor"
        Me.lblSpriteOutrosColor.Size = New System.Drawing.Size(28, 15)
        Me.lblSpriteOutrosColor.TabIndex = 9
        Me.lblSpriteOutrosColor.Text = "Cor"
        '
        'chkSpriteOutrosStack
        '
        Me.chkSpriteOutrosStack.AutoSize = True
        Me.chkSpriteOutrosStack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSpriteOutrosStack.Location = New System.Drawing.Point(200, 152)
        Me.chkSpriteOutrosStack.Name = "chkSpriteOutrosStack"
        Me.chkSpriteOutrosStack.Size = New System.Drawing.Size(110, 19)
        Me.chkSpriteOutrosStack.TabIndex = 10
        Me.chkSpriteOutrosStack.Text = "Change Stack"
        Me.chkSpriteOutrosStack.UseVisualStyleBackColor = True
        '
        'pnlSpriteEscolhaIcones
        '
        Me.pnlSpriteEscolhaIcones.AutoScroll = True
        Me.pnlSpriteEscolhaIcones.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSpriteEscolhaIcones.Controls.Add(Me.picSpriteEscolhaIcones)
        Me.pnlSpriteEscolhaIcones.Location = New System.Drawing.Point(8, 40)
        Me.pnlSpriteEscolhaIcones.Name = "pnlSpriteEscolhaIcones"
        Me.pnlSpriteEscolhaIcones.Size = New System.Drawing.Size(248, 200)
        Me.pnlSpriteEscolhaIcones.TabIndex = 1
        '
        'picSpriteEscolhaIcones
        '
        Me.picSpriteEscolhaIcones.BackColor = System.Drawing.Color.Beige
        Me.picSpriteEscolhaIcones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSpriteEscolhaIcones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSpriteEscolhaIcones.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picSpriteEscolhaIcones.Location = New System.Drawing.Point(8, 8)
        Me.picSpriteEscolhaIcones.Name = "picSpriteEscolhaIcones"
        Me.picSpriteEscolhaIcones.Size = New System.Drawing.Size(216, 184)
        Me.picSpriteEscolhaIcones.TabIndex = 4
        Me.picSpriteEscolhaIcones.TabStop = False
        '
        'lstSpriteCaptura
        '
        Me.lstSpriteCaptura.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.lstSpriteCaptura.FormattingEnabled = True
        Me.lstSpriteCaptura.ItemHeight = 15
        Me.lstSpriteCaptura.Location = New System.Drawing.Point(520, 240)
        Me.lstSpriteCaptura.Name = "lstSpriteCaptura"
        Me.lstSpriteCaptura.Size = New System.Drawing.Size(72, 19)
        Me.lstSpriteCaptura.TabIndex = 4
        Me.lstSpriteCaptura.Visible = False
        '
        'frmSpriteEscolha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 250)
        Me.Controls.Add(Me.lstSpriteCaptura)
        Me.Controls.Add(Me.pnlSpriteEscolhaIcones)
        Me.Controls.Add(Me.grpSpriteEscolha)
        Me.Controls.Add(Me.menBotoesSpriteEscolha)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSpriteEscolha"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " IntelliTool"
        Me.menBotoesSpriteEscolha.ResumeLayout(False)
        Me.menBotoesSpriteEscolha.PerformLayout()
        Me.grpSpriteEscolha.ResumeLayout(False)
        Me.grpSpriteEscolha.PerformLayout()
        CType(Me.picSpriteEscolhaCor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpriteEscolhaIcones.ResumeLayout(False)
        CType(Me.picSpriteEscolhaIcones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menBotoesSpriteEscolha As System.Windows.Forms.ToolStrip
    Friend WithEvents btnMenuSpriteEscolhaOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuSpriteEscolhaCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpSpriteEscolha As System.Windows.Forms.GroupBox
    Friend WithEvents picSpriteEscolhaCor As System.Windows.Forms.PictureBox
    Friend WithEvents lblSpriteOutrosColor As System.Windows.Forms.Label
    Friend WithEvents chkSpriteOutrosStack As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSpriteYSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpriteYSize As System.Windows.Forms.Label
    Friend WithEvents chkSpriteYFlipX As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpriteYFlipY As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpriteXInteraction As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpriteXVisibility As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpriteXDoubleX As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSpriteEscolhaIcones As System.Windows.Forms.Panel
    Friend WithEvents picSpriteEscolhaIcones As System.Windows.Forms.PictureBox
    Friend WithEvents lstSpriteCaptura As System.Windows.Forms.ListBox
    Friend WithEvents lblSpriteNumero As System.Windows.Forms.Label
    Friend WithEvents cmbSpriteNumero As System.Windows.Forms.ComboBox
    Friend WithEvents chkSpriteY16line As System.Windows.Forms.CheckBox
End Class
