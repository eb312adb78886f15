<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCor
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCor))
        Me.menCor = New System.Windows.Forms.ToolStrip()
        Me.btnCorOk = New System.Windows.Forms.ToolStripButton()
        Me.btnCorCancela = New System.Windows.Forms.ToolStripButton()
        Me.lblCorDe = New System.Windows.Forms.Label()
        Me.picCorDe = New System.Windows.Forms.PictureBox()
        Me.picCorDeAtual = New System.Windows.Forms.PictureBox()
        Me.lblCorPara = New System.Windows.Forms.Label()
        Me.picCorPara = New System.Windows.Forms.PictureBox()
        Me.picCorParaAtual = New System.Windows.Forms.PictureBox()
        Me.chkCorFrente = New System.Windows.Forms.CheckBox()
        Me.chkCorFundo = New System.Windows.Forms.CheckBox()
        Me.menCor.SuspendLayout()
        CType(Me.picCorDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorDeAtual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorPara, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCorParaAtual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menCor
        '
        Me.menCor.BackColor = System.Drawing.Color.Gainsboro
        Me.menCor.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menCor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCorOk, Me.btnCorCancela})
        Me.menCor.Location = New System.Drawing.Point(0, 0)
        Me.menCor.Name = "menCor"
        Me.menCor.Size = New System.Drawing.Size(256, 29)
        Me.menCor.TabIndex = 0
        '
        'btnCorOk
        '
        Me.btnCorOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCorOk.Image = CType(resources.GetObject("btnCorOk.Image"), System.Drawing.Image)
        Me.btnCorOk.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCorOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCorOk.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.btnCorOk.Name = "btnCorOk"
        Me.btnCorOk.Size = New System.Drawing.Size(26, 26)
        Me.btnCorOk.Text = "Confirmar"
        '
        'btnCorCancela
        '
        Me.btnCorCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCorCancela.Image = CType(resources.GetObject("btnCorCancela.Image"), System.Drawing.Image)
        Me.btnCorCancela.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCorCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCorCancela.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.btnCorCancela.Name = "btnCorCancela"
        Me.btnCorCancela.Size = New System.Drawing.Size(26, 26)
        Me.btnCorCancela.Text = "Cancelar"
        '
        'lblCorDe
        '
        Me.lblCorDe.AutoSize = True
        Me.lblCorDe.Location = New System.Drawing.Point(16, 40)
        Me.lblCorDe.Name = "lblCorDe"
        Me.lblCorDe.Size = New System.Drawing.Size(84, 15)
        Me.lblCorDe.TabIndex = 1
        Me.lblCorDe.Text = "Trocar a cor"
        '
        'picCorDe
        '
        Me.picCorDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorDe.Image = CType(resources.GetObject("picCorDe.Image"), System.Drawing.Image)
        Me.picCorDe.Location = New System.Drawing.Point(16, 58)
        Me.picCorDe.Name = "picCorDe"
        Me.picCorDe.Size = New System.Drawing.Size(162, 42)
        Me.picCorDe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorDe.TabIndex = 2
        Me.picCorDe.TabStop = False
        '
        'picCorDeAtual
        '
        Me.picCorDeAtual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorDeAtual.Location = New System.Drawing.Point(192, 58)
        Me.picCorDeAtual.Name = "picCorDeAtual"
        Me.picCorDeAtual.Size = New System.Drawing.Size(42, 42)
        Me.picCorDeAtual.TabIndex = 3
        Me.picCorDeAtual.TabStop = False
        Me.picCorDeAtual.Tag = "0"
        '
        'lblCorPara
        '
        Me.lblCorPara.AutoSize = True
        Me.lblCorPara.Location = New System.Drawing.Point(16, 112)
        Me.lblCorPara.Name = "lblCorPara"
        Me.lblCorPara.Size = New System.Drawing.Size(63, 15)
        Me.lblCorPara.TabIndex = 4
        Me.lblCorPara.Text = "pela cor"
        '
        'picCorPara
        '
        Me.picCorPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorPara.Image = CType(resources.GetObject("picCorPara.Image"), System.Drawing.Image)
        Me.picCorPara.Location = New System.Drawing.Point(16, 130)
        Me.picCorPara.Name = "picCorPara"
        Me.picCorPara.Size = New System.Drawing.Size(162, 42)
        Me.picCorPara.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCorPara.TabIndex = 5
        Me.picCorPara.TabStop = False
        '
        'picCorParaAtual
        '
        Me.picCorParaAtual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCorParaAtual.Location = New System.Drawing.Point(192, 130)
        Me.picCorParaAtual.Name = "picCorParaAtual"
        Me.picCorParaAtual.Size = New System.Drawing.Size(42, 42)
        Me.picCorParaAtual.TabIndex = 6
        Me.picCorParaAtual.TabStop = False
        Me.picCorParaAtual.Tag = "0"
        '
        'chkCorFrente
        '
        Me.chkCorFrente.AutoSize = True
        Me.chkCorFrente.Checked = True
        Me.chkCorFrente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCorFrente.Location = New System.Drawing.Point(16, 184)
        Me.chkCorFrente.Name = "chkCorFrente"
        Me.chkCorFrente.Size = New System.Drawing.Size(117, 19)
        Me.chkCorFrente.TabIndex = 7
        Me.chkCorFrente.Text = "Cor de frente"
        Me.chkCorFrente.UseVisualStyleBackColor = True
        '
        'chkCorFundo
        '
        Me.chkCorFundo.AutoSize = True
        Me.chkCorFundo.Checked = True
        Me.chkCorFundo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCorFundo.Location = New System.Drawing.Point(16, 208)
        Me.chkCorFundo.Name = "chkCorFundo"
        Me.chkCorFundo.Size = New System.Drawing.Size(110, 19)
        Me.chkCorFundo.TabIndex = 8
        Me.chkCorFundo.Text = "Cor de fundo"
        Me.chkCorFundo.UseVisualStyleBackColor = True
        '
        'frmCor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 240)
        Me.Controls.Add(Me.chkCorFundo)
        Me.Controls.Add(Me.chkCorFrente)
        Me.Controls.Add(Me.picCorParaAtual)
        Me.Controls.Add(Me.picCorPara)
        Me.Controls.Add(Me.lblCorPara)
        Me.Controls.Add(Me.picCorDeAtual)
        Me.Controls.Add(Me.picCorDe)
        Me.Controls.Add(Me.lblCorDe)
        Me.Controls.Add(Me.menCor)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Trocar Cor"
        Me.menCor.ResumeLayout(False)
        Me.menCor.PerformLayout()
        CType(Me.picCorDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorDeAtual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorPara, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCorParaAtual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menCor As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCorOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCorCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCorDe As System.Windows.Forms.Label
    Friend WithEvents picCorDe As System.Windows.Forms.PictureBox
    Friend WithEvents picCorDeAtual As System.Windows.Forms.PictureBox
    Friend WithEvents lblCorPara As System.Windows.Forms.Label
    Friend WithEvents picCorPara As System.Windows.Forms.PictureBox
    Friend WithEvents picCorParaAtual As System.Windows.Forms.PictureBox
    Friend WithEvents chkCorFrente As System.Windows.Forms.CheckBox
    Friend WithEvents chkCorFundo As System.Windows.Forms.CheckBox
End Class
