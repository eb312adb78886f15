''' <summary>
''' Splash screen: a key press, a picture click or the timer's tick all run the tick handler, which
''' opens frmPrincipal and disposes this form.
''' </summary>
Public Class frmAbertura
    Private Sub frmAbertura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call tmrAbertura_Tick(sender, e)
    End Sub

    Private Sub picAbertura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAbertura.Click
        Call tmrAbertura_Tick(sender, e)
    End Sub
    Private Sub tmrAbertura_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAbertura.Tick
        ' Stopped first so the timer raises no further ticks once control has passed to
        ' frmPrincipal.
        tmrAbertura.Enabled = False
        frmPrincipal.Show()
        Me.Dispose()
    End Sub
End Class
