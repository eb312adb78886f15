<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusca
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBusca))
        Me.txtBusca = New System.Windows.Forms.TextBox()
        Me.menBotoesBusca = New System.Windows.Forms.ToolStrip()
        Me.menBotoesBuscaOk = New System.Windows.Forms.ToolStripButton()
        Me.menBotoesBuscaCancela = New System.Windows.Forms.ToolStripButton()
        Me.menBotoesBusca.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBusca
        '
        Me.txtBusca.Location = New System.Drawing.Point(24, 56)
        Me.txtBusca.Name = "txtBusca"
        Me.txtBusca.Size = New System.Drawing.Size(240, 21)
        Me.txtBusca.TabIndex = 4
        '
        'menBotoesBusca
        '
        Me.menBotoesBusca.BackColor = System.Drawing.Color.Gainsboro
        Me.menBotoesBusca.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menBotoesBusca.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menBotoesBuscaOk, Me.menBotoesBuscaCancela})
        Me.menBotoesBusca.Location = New System.Drawing.Point(0, 0)
        Me.menBotoesBusca.Name = "menBotoesBusca"
        Me.menBotoesBusca.Size = New System.Drawing.Size(294, 29)
        Me.menBotoesBusca.TabIndex = 5
        Me.menBotoesBusca.Text = "Menu"
        '
        'menBotoesBuscaOk
        '
        Me.menBotoesBuscaOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.menBotoesBuscaOk.Image = CType(resources.GetObject("menBotoesBuscaOk.Image"), System.Drawing.Image)
        Me.menBotoesBuscaOk.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menBotoesBuscaOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menBotoesBuscaOk.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.menBotoesBuscaOk.Name = "menBotoesBuscaOk"
        Me.menBotoesBuscaOk.Size = New System.Drawing.Size(26, 26)
        Me.menBotoesBuscaOk.Text = "Confirmar"
        '
        'menBotoesBuscaCancela
        '
        Me.menBotoesBuscaCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.menBotoesBuscaCancela.Image = CType(resources.GetObject("menBotoesBuscaCancela.Image"), System.Drawing.Image)
        Me.menBotoesBuscaCancela.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menBotoesBuscaCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menBotoesBuscaCancela.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.menBotoesBuscaCancela.Name = "menBotoesBuscaCancela"
        Me.menBotoesBuscaCancela.Size = New System.Drawing.Size(26, 26)
        Me.menBotoesBuscaCancela.Text = "Cancelar"
        '
        'frmBusca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 106)
        Me.Controls.Add(Me.menBotoesBusca)
        Me.Controls.Add(Me.txtBusca)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBusca"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Find"
        Me.TopMost = True
        Me.menBotoesBusca.ResumeLayout(False)
        Me.menBotoesBusca.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBusca As System.Windows.Forms.TextBox
    Friend WithEvents menBotoesBusca As System.Windows.Forms.ToolStrip
    Friend WithEvents menBotoesBuscaOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents menBotoesBuscaCancela As System.Windows.Forms.ToolStripButton
End Class
