' Event handlers of the main form for the sprite icon tabs (renaming a tab by double-click),
' switching the sprite screen tabs, playing a sprite frame animation, jumping to a line in the
' current code editor, and filtering keys in several text boxes. The animation keeps its state in
' tmrAnima.Tag as "current;first;last" frame indices and draws through the picSpriteAnimaTemp
' graphics, bitmap and picture. Line jumps and listing highlights both get the active editor from
' EncontraCaixaTxtAtual and move its selection start.
Imports FastColoredTextBoxNS

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tab control and capture button are disabled while the tab caption is copied into the
    ''' name box, so the selected tab cannot change until the name box's Ok or Cancel is used.
    ''' </summary>
    Private Sub tabSpriteIcones_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tabSpriteIcones.MouseDoubleClick
        DesHabBotoes(0) : DesHabBotoes(17)
        btnSpriteCapturar.Enabled = False
        tabSpriteIcones.Enabled = False

        txtSpriteAbaNome.Text = tabSpriteIcones.SelectedTab.Text
        txtSpriteAbaNome.Enabled = True
        btnSpriteAbaNomeOk.Enabled = True
        btnSpriteAbaNomeCancel.Enabled = True
        txtSpriteAbaNome.Focus()
    End Sub

    Private Sub tabSpriteIcones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabSpriteIcones.SelectedIndexChanged
        txtSpriteConst.Text = ""
        DesHabBotoes(2) : btnSpriteInverterCor.Enabled = False
    End Sub

    Private Sub tabSpriteTela_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabSpriteTela.SelectedIndexChanged
        chkSpriteCorTodos.Visible = False
        If tabGeral.SelectedIndex = 1 Then
            ' In this single-line If, the nested If belongs to the Then part, so RedimensionaForm
            ' only runs when tab 0 is selected and btnSpriteAlteraOk is enabled.
            If tabSpriteTela.SelectedIndex = 0 Then chkSpriteCorTodos.Visible = True : If btnSpriteAlteraOk.Enabled Then RedimensionaForm()
            If tabSpriteTela.SelectedIndex = 1 Then SpriteLibCursor()
            ' The log tab and colour picture are shown only on tab 2 when there are captured
            ' items; every other case hides them.
            If tabSpriteTela.SelectedIndex = 2 And lstSpriteCaptura.Items.Count > 0 Then tabTilesLog.Visible = True : picSpriteCor.Enabled = True Else tabTilesLog.Visible = False : picSpriteCor.Enabled = False
        End If
    End Sub

    Private Sub tabSpriteTela_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tabSpriteTela.Selecting
        VerificaOpcaoAberta(e)
    End Sub

    Private Sub tmrAnima_Tick(sender As Object, e As EventArgs) Handles tmrAnima.Tick
        Dim p As Object = Split(tmrAnima.Tag, ";")
        Dim i As Object = CInt(p(0))

        picSpriteAnimaTempGraph.Clear(Color.Empty)
        ' Frames sit on a grid of 54-pixel cells, 8 per row, each holding a 52x52 image after a
        ' 1-pixel border; frame 10 is column 2, row 1, so it is read from (109, 55).
        picSpriteAnimaTempGraph.DrawImage(picSpriteAnimaTempPic.Image, New Rectangle(1, 1, 52, 52), New Rectangle(CInt((i Mod 8) * 54) + 1, CInt((i \ 8) * 54) + 1, 52, 52), GraphicsUnit.Pixel)
        picSpriteAnima.Image = picSpriteAnimaTempBmp

        ' The index advances until it reaches the last frame, then wraps to the first: "5;3;5"
        ' becomes "3;3;5".
        If CInt(p(0)) < CInt(p(2)) Then tmrAnima.Tag = CStr(CInt(p(0)) + 1) & ";" & p(1) & ";" & p(2) Else tmrAnima.Tag = p(1) & ";" & p(1) & ";" & p(2)
    End Sub

    Private Sub trkSpriteAnima_Scroll(sender As Object, e As EventArgs) Handles trkSpriteAnima.Scroll
        ' A higher slider value gives a shorter interval: with Maximum 10, value 10 ticks every
        ' 100 ms and value 1 every 1000 ms.
        tmrAnima.Interval = (trkSpriteAnima.Maximum - trkSpriteAnima.Value + 1) * 100
    End Sub

    Private Sub txtCodigoBreakLinha_Click(sender As Object, e As EventArgs) Handles txtCodigoBreakLinha.Click
        ' Clicking, like gaining focus below, selects all text so a typed number replaces the old
        ' one.
        With txtCodigoBreakLinha : .SelectionStart = 0 : .SelectionLength = Len(.Text) : End With
    End Sub

    Private Sub txtCodigoBreakLinha_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoBreakLinha.GotFocus
        With txtCodigoBreakLinha : .SelectionStart = 0 : .SelectionLength = Len(.Text) : End With
    End Sub

    Private Sub txtCodigoBreakLinha_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoBreakLinha.KeyDown
        If Trim(txtCodigoBreakLinha.Text) = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            Dim wTxt
            EncontraCaixaTxtAtual(wTxt)
            With wTxt
                ' Numbers past the end are cut to the last line, and 0 goes to the first, and the
                ' box shows the number actually used.
                If Val(txtCodigoBreakLinha.Text) > .Lines.Count Then txtCodigoBreakLinha.Text = .Lines.Count
                If Val(txtCodigoBreakLinha.Text) < 1 Then txtCodigoBreakLinha.Text = 1
                ' Place takes a zero-based line, so the typed 1-based line number is reduced by
                ' one.
                .Selection.Start = New Place(0, Val(txtCodigoBreakLinha.Text) - 1)
                .DoSelectionVisible()
                .Invalidate()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtCodigoBreakLinha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoBreakLinha.KeyPress
        ' Only digits and control keys such as Backspace get through; any other key is turned into
        ' a null character.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Else e.KeyChar = vbNullChar
    End Sub

    Private Sub txtCodigoBreakLinha_Leave(sender As Object, e As EventArgs) Handles txtCodigoBreakLinha.Leave
        Dim wTxt
        EncontraCaixaTxtAtual(wTxt)
        ' On leaving, only the upper limit is enforced; the lower bound of 1 is applied only when
        ' Enter is pressed.
        If Val(txtCodigoBreakLinha.Text) > wTxt.Lines.Count Then txtCodigoBreakLinha.Text = wTxt.Lines.Count
    End Sub

    Private Sub txtCodigoLogLST_SelectionChangedDelayed(sender As Object, e As EventArgs) Handles txtCodigoLogLST.SelectionChangedDelayed
        If btnLSTdestacar.Checked And txtCodigoLogLST.SelectionLength > 0 Then
            Dim p, pp, linha
            Dim NumLinha As Single
            linha = Trim(txtCodigoLogLST.Lines(txtCodigoLogLST.Selection.Start.iLine))
            If Strings.Left(linha, 2) = ";[" Then
                p = InStr(CStr(linha), "[", CompareMethod.Binary) + 1 : pp = InStr(CStr(linha), "]", CompareMethod.Binary)
                NumLinha = Mid(linha, p, pp - p)
                Dim wTxt
                EncontraCaixaTxtAtual(wTxt)
                With wTxt
                    .Selection.Start = New Place(0, NumLinha - 1)
                    .DoSelectionVisible()
                    .Invalidate()
                End With
            End If
        End If
    End Sub

    Private Sub txtSpriteAbaNome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSpriteAbaNome.KeyPress
        ' Spaces are refused and Enter confirms the name through the Ok button.
        If e.KeyChar = " " Then e.KeyChar = vbNullChar
        If e.KeyChar = vbCr Then btnSpriteAbaNomeOk.PerformClick()
    End Sub

    Private Sub txtSpriteAbaNome_Leave(sender As Object, e As EventArgs) Handles txtSpriteAbaNome.Leave
        ' Removes any spaces that reached the name by means other than typing.
        txtSpriteAbaNome.Text = Replace(txtSpriteAbaNome.Text, " ", "")
    End Sub

    Private Sub txtSpriteLibIcone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSpriteLibIcone.KeyPress
        ' The "§" and "|" characters are refused in this box.
        If e.KeyChar = "§" Or e.KeyChar = "|" Then e.KeyChar = vbNullChar
    End Sub

    Private Sub txtSpriteMultiplo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSpriteMultiplo.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Else e.KeyChar = vbNullChar
    End Sub

End Class
