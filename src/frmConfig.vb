''' <summary>
''' Shows the configuration window and fills its controls from four semicolon-separated entries in
''' frmPrincipal.lstParms: language, general options, colours and jzIntv settings, each read from
''' index 1 onward. Load must run first, because it sets the radio buttons, check boxes, colour
''' boxes and palette path that the other handlers then adjust. Colour buttons either restore a
''' fixed default set or let the user pick one colour through EscolheCor. Save calls
''' AtualizaParmsConfig and AtualizaRotulos and then disposes the form. Cancel disposes the form
''' without saving. Save stays disabled while the custom palette is selected with no path.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' Forces alpha to 255 so a picked colour is always opaque. Returns Color.Empty on cancel,
    ''' which is the value every caller tests before changing a colour box.
    ''' </summary>
    Private Function EscolheCor()
        If dlgCores.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Return Color.FromArgb(255, dlgCores.Color.R, dlgCores.Color.G, dlgCores.Color.B)
        Else
            Return Color.Empty
        End If
    End Function

    ''' <summary>
    ''' Cancelling every close request means the close box does nothing, so the form is only ended
    ''' through the two menu buttons, which call Dispose.
    ''' </summary>
    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = True
    End Sub

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim arrValores() As String
        Dim rdbIdioma As RadioButton
        Dim objResolucao As Object, objModo As Object, objCache As Object, objPaleta As Object

        With frmPrincipal.lstParms.Items
            ' Parâmetros de "Idioma"
            arrValores = Split(.Item(0), ";")
            ' The radio button is found by name, so a stored value such as "2" checks rdbIdioma2.
            ' If no control has that name, FirstOrDefault gives Nothing and the next line throws.
            rdbIdioma = Controls.Find("rdbIdioma" & Val(arrValores(1)), True).FirstOrDefault
            rdbIdioma.Checked = True
            ' Runs after the language button is checked, so the labels are refreshed for the
            ' stored language.
            AtualizaRotulos(Me, 2)
            ' Parâmetros de "Geral"
            arrValores = Split(.Item(1), ";")
            ' These lines only ever set Checked to True, so each box keeps its designer state
            ' unless its field is "1". Fields 1 to 9 map to the boxes in a fixed order that the
            ' save code must match.
            If arrValores(1) = "1" Then chkOpcoes0.Checked = True
            If arrValores(2) = "1" Then chkOpcoes1.Checked = True
            ' chkOpcoes2a can only be used when chkOpcoes2 is on. The same rule is enforced later
            ' by chkOpcoes2_CheckedChanged.
            If arrValores(3) = "1" Then
                chkOpcoes2.Checked = True
                chkOpcoes2a.Enabled = True
            Else
                chkOpcoes2a.Enabled = False
            End If
            If arrValores(4) = "1" Then chkOpcoes2a.Checked = True
            If arrValores(5) = "1" Then chkOpcoes7.Checked = True
            If arrValores(6) = "1" Then chkOpcoes3.Checked = True
            If arrValores(7) = "1" Then chkOpcoes4.Checked = True
            If arrValores(8) = "1" Then chkOpcoes5.Checked = True
            If arrValores(9) = "1" Then chkOpcoes6.Checked = True
            ' Parâmetros de "Cores"
            arrValores = Split(.Item(2), ";")
            ' Only "0" selects rdbCor1. Any other value, including an empty one, selects rdbCor2.
            If arrValores(1) = "0" Then
                rdbCor1.Checked = True
                rdbCor2.Checked = False
            Else
                rdbCor1.Checked = False
                rdbCor2.Checked = True
            End If
            ' Fields 2 to 7 hold Win32 colour integers for the A boxes, converted from string when
            ' passed to FromWin32. A non-numeric field throws here.
            picCorA1.BackColor = ColorTranslator.FromWin32(arrValores(2)) : picCorA2.BackColor = ColorTranslator.FromWin32(arrValores(3)) : picCorA3.BackColor = ColorTranslator.FromWin32(arrValores(4)) : picCorA4.BackColor = ColorTranslator.FromWin32(arrValores(5)) : picCorA5.BackColor = ColorTranslator.FromWin32(arrValores(6)) : picCorA6.BackColor = ColorTranslator.FromWin32(arrValores(7))
            ' Fields 8 to 13 hold the B set in the same form, so the colours entry needs at least
            ' 14 fields.
            picCorB1.BackColor = ColorTranslator.FromWin32(arrValores(8)) : picCorB2.BackColor = ColorTranslator.FromWin32(arrValores(9)) : picCorB3.BackColor = ColorTranslator.FromWin32(arrValores(10)) : picCorB4.BackColor = ColorTranslator.FromWin32(arrValores(11)) : picCorB5.BackColor = ColorTranslator.FromWin32(arrValores(12)) : picCorB6.BackColor = ColorTranslator.FromWin32(arrValores(13))
            ' Parâmetros de "jzIntv"
            arrValores = Split(.Item(3), ";")
            ' These variables are typed Object, so .Checked and .Name are resolved at run time. A
            ' field with no matching control, such as "9" if rdbJzIntvRes9 does not exist, fails
            ' on the following line.
            objResolucao = Controls.Find("rdbJzIntvRes" & arrValores(1), True).FirstOrDefault
            objResolucao.Checked = True
            If arrValores(2) = "1" Then
                chkJzIntvFullscreen.Checked = True
            End If
            objCache = Controls.Find("rdbJzIntvCache" & arrValores(3), True).FirstOrDefault
            objCache.Checked = True
            objModo = Controls.Find("rdbJzIntvModo" & arrValores(4), True).FirstOrDefault
            objModo.Checked = True
            objPaleta = Controls.Find("rdbJzIntvPaleta" & arrValores(5), True).FirstOrDefault
            objPaleta.Checked = True
            ' Field 6, the custom palette path, is read only when the palette field selects option
            ' 3. Otherwise the entry may have no field 6 at all.
            If objPaleta.Name = "rdbJzIntvPaleta3" Then
                txtJzIntvPaleta3.Text = arrValores(6)
            End If
        End With
    End Sub

    Private Sub btnMenuConfigSair_Click(sender As Object, e As EventArgs) Handles btnMenuConfigSair.Click
        ' Discards all edits. Nothing is written back to lstParms.
        Me.Dispose()
    End Sub

    Private Sub btnMenuConfigSalvar_Click(sender As Object, e As EventArgs) Handles btnMenuConfigSalvar.Click
        ' Parameters are stored before the main form is relabelled, so the relabelling runs after
        ' the new settings are in place.
        AtualizaParmsConfig(1)
        AtualizaRotulos(frmPrincipal, 1)
        Me.Dispose()
    End Sub

    Private Sub btnCorA0_Click(sender As Object, e As EventArgs) Handles btnCorA0.Click
        ' Resets all six A boxes to fixed Win32 colour values without opening a dialog.
        picCorA1.BackColor = ColorTranslator.FromWin32(16744576)
        picCorA2.BackColor = ColorTranslator.FromWin32(2763429)
        picCorA3.BackColor = ColorTranslator.FromWin32(16711935)
        picCorA4.BackColor = ColorTranslator.FromWin32(16711680)
        picCorA5.BackColor = ColorTranslator.FromWin32(32768)
        picCorA6.BackColor = ColorTranslator.FromWin32(11119017)
    End Sub

    Private Sub btnCorA1_Click(sender As Object, e As EventArgs) Handles btnCorA1.Click
        ' The result is held as Object, so the <> test with Color.Empty below is resolved at run
        ' time. A cancelled dialog leaves the box unchanged.
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA1.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorA2_Click(sender As Object, e As EventArgs) Handles btnCorA2.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA2.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorA3_Click(sender As Object, e As EventArgs) Handles btnCorA3.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA3.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorA4_Click(sender As Object, e As EventArgs) Handles btnCorA4.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA4.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorA5_Click(sender As Object, e As EventArgs) Handles btnCorA5.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA5.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorA6_Click(sender As Object, e As EventArgs) Handles btnCorA6.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorA6.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB0_Click(sender As Object, e As EventArgs) Handles btnCorB0.Click
        ' Resets the six B boxes to their own fixed defaults, separate from the A set.
        picCorB1.BackColor = ColorTranslator.FromWin32(65535)
        picCorB2.BackColor = ColorTranslator.FromWin32(255)
        picCorB3.BackColor = ColorTranslator.FromWin32(33023)
        picCorB4.BackColor = ColorTranslator.FromWin32(16776960)
        picCorB5.BackColor = ColorTranslator.FromWin32(65408)
        picCorB6.BackColor = ColorTranslator.FromWin32(12632256)
    End Sub

    Private Sub btnCorB1_Click(sender As Object, e As EventArgs) Handles btnCorB1.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB1.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB2_Click(sender As Object, e As EventArgs) Handles btnCorB2.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB2.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB3_Click(sender As Object, e As EventArgs) Handles btnCorB3.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB3.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB4_Click(sender As Object, e As EventArgs) Handles btnCorB4.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB4.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB5_Click(sender As Object, e As EventArgs) Handles btnCorB5.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB5.BackColor = Cor
        End If
    End Sub
    Private Sub btnCorB6_Click(sender As Object, e As EventArgs) Handles btnCorB6.Click
        Dim Cor As Object = EscolheCor()

        If Cor <> Color.Empty Then
            picCorB6.BackColor = Cor
        End If
    End Sub

    Private Sub btnJzIntvPaleta3_Click(sender As Object, e As EventArgs) Handles btnJzIntvPaleta3.Click
        ' Each slot first holds a message code, which is passed to MensagemBusca. The filter is
        ' built from whatever the slots hold after those calls, as pairs of description and
        ' pattern.
        Dim arrMsg(1) As String

        With frmPrincipal.dlgOpenFile
            .Multiselect = False
            .InitialDirectory = CaminhoAppData
            arrMsg(0) = "565" : MensagemBusca(arrMsg(0))
            arrMsg(1) = "518" : MensagemBusca(arrMsg(1))
            .Filter = arrMsg(0) & "|*.jzp|" & arrMsg(1) & "|*.*"
            ' Clearing FileName before showing the dialog means a cancelled dialog leaves it
            ' blank, which the check below uses to tell cancel apart from a choice.
            .FileName = ""
            .ShowDialog()

            ' On cancel or a blank name, the method returns and the current path text is kept.
            If Trim(.FileName) = "" Then
                Exit Sub
            End If

            txtJzIntvPaleta3.Text = .FileName
        End With
    End Sub

    Private Sub chkOpcoes2_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpcoes2.CheckedChanged
        ' Keeps chkOpcoes2a usable only while chkOpcoes2 is ticked. Its Checked state is left as
        ' it is when disabled.
        If chkOpcoes2.Checked Then
            chkOpcoes2a.Enabled = True
        Else
            chkOpcoes2a.Enabled = False
        End If
    End Sub
    Private Sub rdbCor1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCor1.CheckedChanged
        ' The two handlers together keep at most one of rdbCor1 and rdbCor2 checked, whatever
        ' container they sit in.
        If rdbCor1.Checked = True Then
            rdbCor2.Checked = False
        End If
    End Sub
    Private Sub rdbCor2_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCor2.CheckedChanged
        If rdbCor2.Checked = True Then
            rdbCor1.Checked = False
        End If
    End Sub
    Private Sub rdbJzIntvPaleta3_CheckedChanged(sender As Object, e As EventArgs) Handles rdbJzIntvPaleta3.CheckedChanged
        ' The path box and browse button are usable only with the custom palette selected.
        If rdbJzIntvPaleta3.Checked = True Then
            txtJzIntvPaleta3.Enabled = True : btnJzIntvPaleta3.Enabled = True
        Else
            txtJzIntvPaleta3.Enabled = False : btnJzIntvPaleta3.Enabled = False
        End If

        ' Uses the same rule as txtJzIntvPaleta3_TextChanged, so Save is re-evaluated whether the
        ' palette option or the path text changes. Choosing another palette re-enables Save even
        ' if the path is blank.
        If rdbJzIntvPaleta3.Checked = True And Trim(txtJzIntvPaleta3.Text) = "" Then
            btnMenuConfigSalvar.Enabled = False
        Else
            btnMenuConfigSalvar.Enabled = True
        End If
    End Sub
    Private Sub txtJzIntvPaleta3_TextChanged(sender As Object, e As EventArgs) Handles txtJzIntvPaleta3.TextChanged
        ' Typing only spaces counts as empty after Trim, so Save stays disabled until a real path
        ' is entered.
        If rdbJzIntvPaleta3.Checked = True And Trim(txtJzIntvPaleta3.Text) = "" Then
            btnMenuConfigSalvar.Enabled = False
        Else
            btnMenuConfigSalvar.Enabled = True
        End If
    End Sub

End Class
