<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSobre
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSobre))
        Me.picSobre = New System.Windows.Forms.PictureBox()
        Me.lblSobre1 = New System.Windows.Forms.Label()
        Me.lblSobre3 = New System.Windows.Forms.Label()
        Me.btnSobre = New System.Windows.Forms.Button()
        Me.txtSobre = New System.Windows.Forms.TextBox()
        Me.lblSobre2 = New System.Windows.Forms.Label()
        CType(Me.picSobre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSobre
        '
        Me.picSobre.Image = CType(resources.GetObject("picSobre.Image"), System.Drawing.Image)
        Me.picSobre.Location = New System.Drawing.Point(120, 24)
        Me.picSobre.Name = "picSobre"
        Me.picSobre.Size = New System.Drawing.Size(96, 96)
        Me.picSobre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSobre.TabIndex = 0
        Me.picSobre.TabStop = False
        '
        'lblSobre1
        '
        Me.lblSobre1.AutoSize = True
        Me.lblSobre1.Font = New System.Drawing.Font("Courier New", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSobre1.Location = New System.Drawing.Point(232, 24)
        Me.lblSobre1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSobre1.Name = "lblSobre1"
        Me.lblSobre1.Size = New System.Drawing.Size(224, 36)
        Me.lblSobre1.TabIndex = 1
        Me.lblSobre1.Text = "IntelliTool"
        '
        'lblSobre3
        '
        Me.lblSobre3.AutoSize = True
        Me.lblSobre3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSobre3.Location = New System.Drawing.Point(248, 88)
        Me.lblSobre3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSobre3.Name = "lblSobre3"
        Me.lblSobre3.Size = New System.Drawing.Size(200, 32)
        Me.lblSobre3.TabIndex = 3
        Me.lblSobre3.Text = "© 2019-2026 Autor Exemplo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "autor.example"
        Me.lblSobre3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSobre
        '
        Me.btnSobre.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSobre.Location = New System.Drawing.Point(224, 488)
        Me.btnSobre.Name = "btnSobre"
        Me.btnSobre.Size = New System.Drawing.Size(112, 31)
        Me.btnSobre.TabIndex = 0
        Me.btnSobre.Text = "Ok"
        Me.btnSobre.UseVisualStyleBackColor = True
        '
        'txtSobre
        '
        Me.txtSobre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSobre.CausesValidation = False
        Me.txtSobre.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtSobre.Location = New System.Drawing.Point(24, 152)
        Me.txtSobre.Multiline = True
        Me.txtSobre.Name = "txtSobre"
        Me.txtSobre.ReadOnly = True
        Me.txtSobre.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSobre.Size = New System.Drawing.Size(520, 304)
        Me.txtSobre.TabIndex = 4
        Me.txtSobre.TabStop = False
        Me.txtSobre.Text = resources.GetString("txtSobre.Text")
        '
        'lblSobre2
        '
        Me.lblSobre2.AutoSize = True
        Me.lblSobre2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSobre2.Location = New System.Drawing.Point(408, 56)
        Me.lblSobre2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSobre2.Name = "lblSobre2"
        Me.lblSobre2.Size = New System.Drawing.Size(40, 16)
        Me.lblSobre2.TabIndex = 2
        Me.lblSobre2.Text = "v3.3"
        Me.lblSobre2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSobre
        '
        Me.AcceptButton = Me.btnSobre
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSobre
        Me.ClientSize = New System.Drawing.Size(564, 541)
        Me.Controls.Add(Me.lblSobre2)
        Me.Controls.Add(Me.txtSobre)
        Me.Controls.Add(Me.btnSobre)
        Me.Controls.Add(Me.lblSobre3)
        Me.Controls.Add(Me.lblSobre1)
        Me.Controls.Add(Me.picSobre)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSobre"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - Sobre"
        CType(Me.picSobre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSobre As System.Windows.Forms.PictureBox
    Friend WithEvents lblSobre1 As System.Windows.Forms.Label
    Friend WithEvents lblSobre3 As System.Windows.Forms.Label
    Friend WithEvents btnSobre As System.Windows.Forms.Button
    Friend WithEvents txtSobre As System.Windows.Forms.TextBox
    Friend WithEvents lblSobre2 As System.Windows.Forms.Label
End Class
