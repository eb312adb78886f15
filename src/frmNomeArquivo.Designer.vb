<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNomeArquivo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNomeArquivo))
        Me.txtNomeArquivo = New System.Windows.Forms.TextBox()
        Me.lblNomeArquivo = New System.Windows.Forms.Label()
        Me.menNomeArquivo = New System.Windows.Forms.ToolStrip()
        Me.btnSpriteSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btnSpriteSair = New System.Windows.Forms.ToolStripButton()
        Me.menNomeArquivo.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNomeArquivo
        '
        Me.txtNomeArquivo.Location = New System.Drawing.Point(24, 72)
        Me.txtNomeArquivo.Name = "txtNomeArquivo"
        Me.txtNomeArquivo.Size = New System.Drawing.Size(360, 21)
        Me.txtNomeArquivo.TabIndex = 2
        '
        'lblNomeArquivo
        '
        Me.lblNomeArquivo.AutoSize = True
        Me.lblNomeArquivo.Location = New System.Drawing.Point(24, 48)
        Me.lblNomeArquivo.Name = "lblNomeArquivo"
        Me.lblNomeArquivo.Size = New System.Drawing.Size(133, 15)
        Me.lblNomeArquivo.TabIndex = 1
        Me.lblNomeArquivo.Text = "Nome da Biblioteca"
        '
        'menNomeArquivo
        '
        Me.menNomeArquivo.BackColor = System.Drawing.Color.Gainsboro
        Me.menNomeArquivo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menNomeArquivo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSpriteSalvar, Me.btnSpriteSair})
        Me.menNomeArquivo.Location = New System.Drawing.Point(0, 0)
        Me.menNomeArquivo.Name = "menNomeArquivo"
        Me.menNomeArquivo.Size = New System.Drawing.Size(409, 29)
        Me.menNomeArquivo.TabIndex = 0
        '
        'btnSpriteSalvar
        '
        Me.btnSpriteSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteSalvar.Image = CType(resources.GetObject("btnSpriteSalvar.Image"), System.Drawing.Image)
        Me.btnSpriteSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSpriteSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteSalvar.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.btnSpriteSalvar.Name = "btnSpriteSalvar"
        Me.btnSpriteSalvar.Size = New System.Drawing.Size(25, 26)
        Me.btnSpriteSalvar.Text = "Salvar"
        '
        'btnSpriteSair
        '
        Me.btnSpriteSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpriteSair.Image = CType(resources.GetObject("btnSpriteSair.Image"), System.Drawing.Image)
        Me.btnSpriteSair.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSpriteSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpriteSair.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.btnSpriteSair.Name = "btnSpriteSair"
        Me.btnSpriteSair.Size = New System.Drawing.Size(23, 26)
        Me.btnSpriteSair.Text = "Sair"
        '
        'frmNomeArquivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 116)
        Me.Controls.Add(Me.menNomeArquivo)
        Me.Controls.Add(Me.lblNomeArquivo)
        Me.Controls.Add(Me.txtNomeArquivo)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNomeArquivo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Biblioteca de Sprites"
        Me.menNomeArquivo.ResumeLayout(False)
        Me.menNomeArquivo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNomeArquivo As System.Windows.Forms.TextBox
    Friend WithEvents lblNomeArquivo As System.Windows.Forms.Label
    Friend WithEvents menNomeArquivo As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSpriteSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSpriteSair As System.Windows.Forms.ToolStripButton
End Class
