<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelaTamanho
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelaTamanho))
        Me.menTelaTamanho = New System.Windows.Forms.ToolStrip()
        Me.btnTelaTamanhoOk = New System.Windows.Forms.ToolStripButton()
        Me.btnTelaTamanhoCancela = New System.Windows.Forms.ToolStripButton()
        Me.lblTelaTamTileH = New System.Windows.Forms.Label()
        Me.nudTelaTamTileH = New System.Windows.Forms.NumericUpDown()
        Me.lblTelaTamTileV = New System.Windows.Forms.Label()
        Me.nudTelaTamTileV = New System.Windows.Forms.NumericUpDown()
        Me.menTelaTamanho.SuspendLayout()
        CType(Me.nudTelaTamTileH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTelaTamTileV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menTelaTamanho
        '
        Me.menTelaTamanho.BackColor = System.Drawing.Color.Gainsboro
        Me.menTelaTamanho.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menTelaTamanho.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTelaTamanhoOk, Me.btnTelaTamanhoCancela})
        Me.menTelaTamanho.Location = New System.Drawing.Point(0, 0)
        Me.menTelaTamanho.Name = "menTelaTamanho"
        Me.menTelaTamanho.Size = New System.Drawing.Size(264, 29)
        Me.menTelaTamanho.TabIndex = 0
        '
        'btnTelaTamanhoOk
        '
        Me.btnTelaTamanhoOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaTamanhoOk.Image = CType(resources.GetObject("btnTelaTamanhoOk.Image"), System.Drawing.Image)
        Me.btnTelaTamanhoOk.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTelaTamanhoOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaTamanhoOk.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.btnTelaTamanhoOk.Name = "btnTelaTamanhoOk"
        Me.btnTelaTamanhoOk.Size = New System.Drawing.Size(26, 26)
        Me.btnTelaTamanhoOk.Text = "Confirmar"
        '
        'btnTelaTamanhoCancela
        '
        Me.btnTelaTamanhoCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTelaTamanhoCancela.Image = CType(resources.GetObject("btnTelaTamanhoCancela.Image"), System.Drawing.Image)
        Me.btnTelaTamanhoCancela.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnTelaTamanhoCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTelaTamanhoCancela.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.btnTelaTamanhoCancela.Name = "btnTelaTamanhoCancela"
        Me.btnTelaTamanhoCancela.Size = New System.Drawing.Size(26, 26)
        Me.btnTelaTamanhoCancela.Text = "Cancelar"
        '
        'lblTelaTamTileH
        '
        Me.lblTelaTamTileH.AutoSize = True
        Me.lblTelaTamTileH.Location = New System.Drawing.Point(24, 48)
        Me.lblTelaTamTileH.Name = "lblTelaTamTileH"
        Me.lblTelaTamTileH.Size = New System.Drawing.Size(133, 15)
        Me.lblTelaTamTileH.TabIndex = 1
        Me.lblTelaTamTileH.Text = "Largura (tiles)"
        '
        'nudTelaTamTileH
        '
        Me.nudTelaTamTileH.Location = New System.Drawing.Point(184, 46)
        Me.nudTelaTamTileH.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudTelaTamTileH.Minimum = New Decimal(New Integer() {17, 0, 0, 0})
        Me.nudTelaTamTileH.Name = "nudTelaTamTileH"
        Me.nudTelaTamTileH.Size = New System.Drawing.Size(56, 21)
        Me.nudTelaTamTileH.TabIndex = 2
        Me.nudTelaTamTileH.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lblTelaTamTileV
        '
        Me.lblTelaTamTileV.AutoSize = True
        Me.lblTelaTamTileV.Location = New System.Drawing.Point(24, 80)
        Me.lblTelaTamTileV.Name = "lblTelaTamTileV"
        Me.lblTelaTamTileV.Size = New System.Drawing.Size(126, 15)
        Me.lblTelaTamTileV.TabIndex = 3
        Me.lblTelaTamTileV.Text = "Altura (tiles)"
        '
        'nudTelaTamTileV
        '
        Me.nudTelaTamTileV.Location = New System.Drawing.Point(184, 78)
        Me.nudTelaTamTileV.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudTelaTamTileV.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudTelaTamTileV.Name = "nudTelaTamTileV"
        Me.nudTelaTamTileV.Size = New System.Drawing.Size(56, 21)
        Me.nudTelaTamTileV.TabIndex = 4
        Me.nudTelaTamTileV.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'frmTelaTamanho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 120)
        Me.Controls.Add(Me.nudTelaTamTileV)
        Me.Controls.Add(Me.lblTelaTamTileV)
        Me.Controls.Add(Me.nudTelaTamTileH)
        Me.Controls.Add(Me.lblTelaTamTileH)
        Me.Controls.Add(Me.menTelaTamanho)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelaTamanho"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Tamanho da Tela"
        Me.menTelaTamanho.ResumeLayout(False)
        Me.menTelaTamanho.PerformLayout()
        CType(Me.nudTelaTamTileH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTelaTamTileV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menTelaTamanho As System.Windows.Forms.ToolStrip
    Friend WithEvents btnTelaTamanhoOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTelaTamanhoCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTelaTamTileH As System.Windows.Forms.Label
    Friend WithEvents nudTelaTamTileH As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTelaTamTileV As System.Windows.Forms.Label
    Friend WithEvents nudTelaTamTileV As System.Windows.Forms.NumericUpDown
End Class
