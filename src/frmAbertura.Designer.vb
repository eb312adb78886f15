<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbertura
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbertura))
        Me.picAbertura = New System.Windows.Forms.PictureBox()
        Me.tmrAbertura = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picAbertura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picAbertura
        '
        Me.picAbertura.Image = CType(resources.GetObject("picAbertura.Image"), System.Drawing.Image)
        Me.picAbertura.Location = New System.Drawing.Point(1, 1)
        Me.picAbertura.Name = "picAbertura"
        Me.picAbertura.Size = New System.Drawing.Size(192, 192)
        Me.picAbertura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAbertura.TabIndex = 0
        Me.picAbertura.TabStop = False
        '
        'tmrAbertura
        '
        Me.tmrAbertura.Enabled = True
        Me.tmrAbertura.Interval = 3000
        '
        'frmAbertura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(194, 194)
        Me.Controls.Add(Me.picAbertura)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbertura"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picAbertura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picAbertura As System.Windows.Forms.PictureBox
    Friend WithEvents tmrAbertura As System.Windows.Forms.Timer
End Class
