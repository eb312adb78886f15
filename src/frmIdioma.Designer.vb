<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIdioma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIdioma))
        Me.rdbIdioma5 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma4 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma3 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma2 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma1 = New System.Windows.Forms.RadioButton()
        Me.rdbIdioma0 = New System.Windows.Forms.RadioButton()
        Me.btnIdiomaOk = New System.Windows.Forms.Button()
        Me.lblIdiomaRom1 = New System.Windows.Forms.Label()
        Me.lblIdiomaRom2 = New System.Windows.Forms.Label()
        Me.lblIdiomaRom3 = New System.Windows.Forms.Label()
        Me.grpIdioma = New System.Windows.Forms.GroupBox()
        Me.grpIdioma.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdbIdioma5
        '
        Me.rdbIdioma5.AutoSize = True
        Me.rdbIdioma5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma5.Location = New System.Drawing.Point(288, 40)
        Me.rdbIdioma5.Name = "rdbIdioma5"
        Me.rdbIdioma5.Size = New System.Drawing.Size(74, 19)
        Me.rdbIdioma5.TabIndex = 5
        Me.rdbIdioma5.Text = "Deutsch"
        Me.rdbIdioma5.UseVisualStyleBackColor = True
        '
        'rdbIdioma4
        '
        Me.rdbIdioma4.AutoSize = True
        Me.rdbIdioma4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma4.Location = New System.Drawing.Point(288, 16)
        Me.rdbIdioma4.Name = "rdbIdioma4"
        Me.rdbIdioma4.Size = New System.Drawing.Size(81, 19)
        Me.rdbIdioma4.TabIndex = 4
        Me.rdbIdioma4.Text = "Italiano"
        Me.rdbIdioma4.UseVisualStyleBackColor = True
        '
        'rdbIdioma3
        '
        Me.rdbIdioma3.AutoSize = True
        Me.rdbIdioma3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma3.Location = New System.Drawing.Point(184, 40)
        Me.rdbIdioma3.Name = "rdbIdioma3"
        Me.rdbIdioma3.Size = New System.Drawing.Size(81, 19)
        Me.rdbIdioma3.TabIndex = 3
        Me.rdbIdioma3.Text = "Français"
        Me.rdbIdioma3.UseVisualStyleBackColor = True
        '
        'rdbIdioma2
        '
        Me.rdbIdioma2.AutoSize = True
        Me.rdbIdioma2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma2.Location = New System.Drawing.Point(184, 16)
        Me.rdbIdioma2.Name = "rdbIdioma2"
        Me.rdbIdioma2.Size = New System.Drawing.Size(74, 19)
        Me.rdbIdioma2.TabIndex = 2
        Me.rdbIdioma2.Text = "Español"
        Me.rdbIdioma2.UseVisualStyleBackColor = True
        '
        'rdbIdioma1
        '
        Me.rdbIdioma1.AutoSize = True
        Me.rdbIdioma1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma1.Location = New System.Drawing.Point(16, 40)
        Me.rdbIdioma1.Name = "rdbIdioma1"
        Me.rdbIdioma1.Size = New System.Drawing.Size(151, 19)
        Me.rdbIdioma1.TabIndex = 1
        Me.rdbIdioma1.Text = "Português (Brasil)"
        Me.rdbIdioma1.UseVisualStyleBackColor = True
        '
        'rdbIdioma0
        '
        Me.rdbIdioma0.AutoSize = True
        Me.rdbIdioma0.Checked = True
        Me.rdbIdioma0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbIdioma0.Location = New System.Drawing.Point(16, 16)
        Me.rdbIdioma0.Name = "rdbIdioma0"
        Me.rdbIdioma0.Size = New System.Drawing.Size(74, 19)
        Me.rdbIdioma0.TabIndex = 0
        Me.rdbIdioma0.TabStop = True
        Me.rdbIdioma0.Text = "English"
        Me.rdbIdioma0.UseVisualStyleBackColor = True
        '
        'btnIdiomaOk
        '
        Me.btnIdiomaOk.Location = New System.Drawing.Point(152, 264)
        Me.btnIdiomaOk.Name = "btnIdiomaOk"
        Me.btnIdiomaOk.Size = New System.Drawing.Size(120, 32)
        Me.btnIdiomaOk.TabIndex = 4
        Me.btnIdiomaOk.Text = "Ok"
        Me.btnIdiomaOk.UseVisualStyleBackColor = True
        '
        'lblIdiomaRom1
        '
        Me.lblIdiomaRom1.Location = New System.Drawing.Point(16, 16)
        Me.lblIdiomaRom1.Name = "lblIdiomaRom1"
        Me.lblIdiomaRom1.Size = New System.Drawing.Size(392, 48)
        Me.lblIdiomaRom1.TabIndex = 0
        Me.lblIdiomaRom1.Text = "."
        '
        'lblIdiomaRom2
        '
        Me.lblIdiomaRom2.Location = New System.Drawing.Point(16, 80)
        Me.lblIdiomaRom2.Name = "lblIdiomaRom2"
        Me.lblIdiomaRom2.Size = New System.Drawing.Size(392, 32)
        Me.lblIdiomaRom2.TabIndex = 1
        Me.lblIdiomaRom2.Text = "."
        '
        'lblIdiomaRom3
        '
        Me.lblIdiomaRom3.Location = New System.Drawing.Point(16, 120)
        Me.lblIdiomaRom3.Name = "lblIdiomaRom3"
        Me.lblIdiomaRom3.Size = New System.Drawing.Size(392, 24)
        Me.lblIdiomaRom3.TabIndex = 2
        Me.lblIdiomaRom3.Text = "• ecs.bin    • exec.bin    • grom.bin    • ivoice.bin"
        '
        'grpIdioma
        '
        Me.grpIdioma.Controls.Add(Me.rdbIdioma0)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma2)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma1)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma3)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma4)
        Me.grpIdioma.Controls.Add(Me.rdbIdioma5)
        Me.grpIdioma.Location = New System.Drawing.Point(16, 168)
        Me.grpIdioma.Name = "grpIdioma"
        Me.grpIdioma.Size = New System.Drawing.Size(392, 72)
        Me.grpIdioma.TabIndex = 3
        Me.grpIdioma.TabStop = False
        '
        'frmIdioma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpIdioma)
        Me.Controls.Add(Me.lblIdiomaRom3)
        Me.Controls.Add(Me.lblIdiomaRom2)
        Me.Controls.Add(Me.lblIdiomaRom1)
        Me.Controls.Add(Me.btnIdiomaOk)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIdioma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpIdioma.ResumeLayout(False)
        Me.grpIdioma.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdbIdioma5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbIdioma0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnIdiomaOk As System.Windows.Forms.Button
    Friend WithEvents lblIdiomaRom1 As System.Windows.Forms.Label
    Friend WithEvents lblIdiomaRom2 As System.Windows.Forms.Label
    Friend WithEvents lblIdiomaRom3 As System.Windows.Forms.Label
    Friend WithEvents grpIdioma As System.Windows.Forms.GroupBox
End Class
