' Runs the emulator's debugger behind a form. Load passes the command line kept in the form's Tag
' to Executor. Each line Executor raises is handed through Invoke to the form's thread and filed
' by Executor_OutputRead2. Buttons, check boxes and radio buttons write one-line commands to
' Processo2's standard input. The text in lstExecutar.Tag is the shared mode: a handler sets it to
' "bp", "gt", "mm", "wl" or "gs" before writing its command, so the reply goes to that command's
' own list or box, and OutputRead2 clears it when a line no longer fits that reply. Every write to
' Processo2 first calls TestarProcesso, which leaves its answer in the Resposta field.
Imports System.Runtime.InteropServices

Public Class frmDebug

#Region "Declarations and API Stuff used to position window"

    ''' <summary>
    ''' Answer of the last TestarProcesso call; each caller sets it and reads it at once, so no
    ''' value is carried from one handler to the next.
    ''' </summary>
    Private Resposta As Boolean
    ''' <summary>
    ''' Raises OutputRead with the lines shown in this form, and Nothing at the end; it is disposed
    ''' by Cancel and when the form closes for any reason other than the user.
    ''' </summary>
    Private WithEvents Executor As New ExecutaComando

    Const HWND_TOPMOST As Integer = -1
    Const HWND_NOTOPMOST As Integer = -2
    Const SWP_NOSIZE As Integer = &H1
    Const SWP_NOACTIVATE As Integer = &H10
    Const SWP_SHOWWINDOW As Integer = &H40
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure
    <DllImport("user32.dll", EntryPoint:="GetWindowRect", SetLastError:=True)> _
    Private Shared Function GetWindowRect(ByVal hWnd As IntPtr, ByRef Rect As RECT) As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="MoveWindow", SetLastError:=True)> _
    Private Shared Function MoveWindow(ByVal hWnd As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal Repaint As Boolean) As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="FindWindowA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function FindWindow(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpClassName As [String], <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpWindowName As [String]) As IntPtr
    End Function

#End Region

    Private Sub frmDebug_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The close box never closes the form. It flashes the cancel button for 0.1 seconds, and
        ' that button is the way out. The program's exit is not held up, and ends the emulator
        ' as Cancel does. Timer goes back to 0 at midnight, which also ends the wait (the Single
        ' start may be rounded a little past Timer).
        If e.CloseReason <> CloseReason.UserClosing Then Executor.Dispose() : Exit Sub
        e.Cancel = True
        Dim Inicio As Single = Microsoft.VisualBasic.DateAndTime.Timer()
        menDebugBotoesCancela.BackColor = Color.Tomato
        ' DoEvents lets the Tomato color be painted and other events run during the wait, since
        ' the loop holds the UI thread.
        Do While Microsoft.VisualBasic.DateAndTime.Timer < Inicio + 0.1 And Microsoft.VisualBasic.DateAndTime.Timer > Inicio - 0.1
            Application.DoEvents()
        Loop
        menDebugBotoesCancela.BackColor = Color.Gainsboro

    End Sub

    Private Sub frmDebug_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' TopMost is on only while the run starts, which brings the form to the front; turning it
        ' off afterwards lets other windows cover it again.
        TopMost = True
        ExecutarjzIntv(Me.Tag)
        TopMost = False

    End Sub

    Private Sub ExecutarjzIntv(ByRef Parms As String)

        ' Splits the command line at " -d ". For "a -d b", InStr gives 2, so the first part is "a
        ' " and the second is " -d b". Without " -d ", the first part is empty and the whole
        ' string goes second. The program path is quoted on the command line; a file name takes
        ' it without the quotes.
        Executor.Execute(Replace(Replace(Trim(Strings.Left(Parms, InStr(Parms, " -d "))), "\", "/"), Chr(34), ""), Replace(Strings.Right(Parms, Len(Parms) - InStr(Parms, " -d ") + 1), "\", "/"))

    End Sub

    Private Sub Executor_OutputRead(ByVal output As String) Handles Executor.OutputRead

        ' Nothing marks the end of the emulator's output; there is no line to show.
        If output Is Nothing Then Exit Sub
        ' Invoke runs Executor_OutputRead2 on the thread that owns the controls and waits for it
        ' to end, so lines reach the lists one at a time, in the order they came.
        Invoke(New Executor_OutputRead2_Delegate(AddressOf Executor_OutputRead2), New Object() {output})

    End Sub

    Private Delegate Sub Executor_OutputRead2_Delegate(ByVal output As String)

    Private Sub Executor_OutputRead2(ByVal output As String)

        ' Each check below ends a capture mode when the line no longer looks like part of that
        ' reply, so the line falls through to the main list. For "bp" a line stays if it holds
        ' "breakpoints" in any case, or ">>".
        If lstExecutar.Tag = "bp" And InStr(LCase(output), "breakpoints") = 0 And InStr(output, ">>") = 0 Then lstExecutar.Tag = ""
        ' In "gt" an empty line changes nothing; other lines lose every "> " and stay only if at
        ' least four characters long and either start with four spaces or have ":  " in columns 2
        ' to 4, as in "0:  ...".
        If lstExecutar.Tag = "gt" And output <> "" Then
            output = Replace(output, "> ", "")
            If Len(output) < 4 Then lstExecutar.Tag = "" 'Fim
            If Strings.Left(output, 4) <> "    " And Mid(output, 2, 3) <> ":  " Then lstExecutar.Tag = ""
        End If
        ' A memory line stays in "mm" only when "    # " starts at column 50 or later; when it is
        ' absent InStr gives 0, which is below 50 and ends the mode.
        If lstExecutar.Tag = "mm" And InStr(output, "    # ") < 50 Then lstExecutar.Tag = ""
        ' A watch line stays in "wl" if it holds "> watched", or holds "watching " without "now"
        ' or "no longer"; so "Watching now" ends the mode.
        If lstExecutar.Tag = "wl" And InStr(LCase(output), "> watched") = 0 And _
           (InStr(LCase(output), "watching ") = 0 Or InStr(LCase(output), "now") > 0 Or _
            InStr(LCase(output), "no longer") > 0) Then
            lstExecutar.Tag = ""
        End If
        ' Strips one leading "> " prompt; a line that is exactly "> " is kept as it is.
        If Len(output) > 2 Then If Strings.Left(output, 2) = "> " Then output = Strings.Right(output, Len(output) - 2)
        Select Case lstExecutar.Tag
            Case "bp" : lstDebugBreakList.Items.Add(output) : lstDebugBreakList.TopIndex = lstDebugBreakList.Items.Count - 1
            Case "gt" : txtDebugGram.Text = txtDebugGram.Text & output & ControlChars.CrLf
            Case "mm"
                ' btnDebugStateMemory.Tag counts the lines filed in "mm" mode; starting a new dump
                ' does not reset it.
                btnDebugStateMemory.Tag = Val(btnDebugStateMemory.Tag) + 1
                lstDebugStateMemory.Items.Add(Replace(output, "> ", ""))
                lstDebugStateMemory.TopIndex = lstDebugStateMemory.Items.Count - 1
            Case "wl" : lstDebugStateWtchList.Items.Add(output) : lstDebugStateWtchList.TopIndex = lstDebugStateWtchList.Items.Count - 1
            Case Else
                lstExecutar.Items.Add(output)
                lstExecutar.TopIndex = lstExecutar.Items.Count - 1
        End Select
        ' "gs" has no Case of its own, so its lines also go to lstExecutar. The first line holding
        ' "gif" ends the mode even when it names no file. For "Saved 'a.gif'", Inicio and Fim are
        ' the two quote positions and Arquivo becomes a.gif.
        If lstExecutar.Tag = "gs" And InStr(output, "gif") > 0 Then
            lstExecutar.Tag = ""
            btnDebugSticGramShot.Tag = ""
            Dim Inicio As Integer = InStr(output, "'")
            Dim Fim As Integer = InStr(Inicio + 1, output, "'")
            ' A line without the two quotes names no file.
            If Fim > 0 Then
                Dim Arquivo As String = Mid(output, Inicio + 1, Fim - Inicio - 1)
                ' xdg-open opens the file with the desktop's default program; the path is built
                ' from the program's folder, so the file is looked for there.
                System.Diagnostics.Process.Start("xdg-open", Chr(34) & Application.StartupPath + "/" + Arquivo & Chr(34))
            End If
        End If

    End Sub

    Private Sub btnDebugBreakList_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugBreakList.Click

        ' The mode is set and the list cleared before "b?" is written, so the reply lines land in
        ' the fresh list.
        TestarProcesso(Resposta)
        If Resposta Then
            lstExecutar.Tag = "bp"
            lstDebugBreakList.Items.Clear()
            Processo2.StandardInput.WriteLine("b?")
            lstDebugBreakList.TopIndex = lstDebugBreakList.Items.Count - 1
        End If

    End Sub

    Private Sub btnDebugBreakSet_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugBreakSet.Click

        DebugEnviarComando("b", 1)

    End Sub

    Private Sub btnDebugBreakUnset_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugBreakUnset.Click

        DebugEnviarComando("n", 1)

    End Sub

    Private Sub btnDebugHistoryDump_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugHistoryDump.Click

        DebugEnviarComando("d", 0)

    End Sub

    Private Sub btnDebugHistoryMemLog_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugHistoryMemLog.Click

        DebugEnviarComando("a", 0)

    End Sub

    Private Sub btnDebugHistoryPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugHistoryPrint.Click

        DebugEnviarComando("!", 2)

    End Sub

    Private Sub btnDebugMiscExecScript_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugMiscExecScript.Click

        Dim Mensagem As String
        With dlgOpenFile
            ' MensagemBusca is given the message code "518" in Mensagem, and what Mensagem holds
            ' afterwards becomes the filter's label for all files.
            Mensagem = "518"
            MensagemBusca(Mensagem)
            .Filter = (Mensagem & "|*.*")
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            txtDebugMiscExecScript.Text = .FileName
            TestarProcesso(Resposta)
            ' The path follows "< " as it is, without quotes.
            If Resposta Then Processo2.StandardInput.WriteLine("< " & txtDebugMiscExecScript.Text)
        End With

    End Sub

    Private Sub btnDebugMiscLoadSymbol_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugMiscLoadSymbol.Click

        Dim Mensagem(1) As String
        With dlgOpenFile
            Mensagem(0) = "560"
            MensagemBusca(Mensagem(0))
            Mensagem(1) = "518"
            MensagemBusca(Mensagem(1))
            ' Symbol files come first in the filter, so the dialog opens on *.sym, with all files
            ' as the second choice.
            .Filter = (Mensagem(0) & "|*.sym|" & Mensagem(1) & "|*.*")
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            txtDebugMiscLoadSymbol.Text = .FileName
            TestarProcesso(Resposta)
            If Resposta Then Processo2.StandardInput.WriteLine("l " & txtDebugMiscLoadSymbol.Text)
        End With

    End Sub

    Private Sub btnDebugMiscLookSymbol_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugMiscLookSymbol.Click

        If Trim(txtDebugMiscLookSymbol.Text) = "" Then Exit Sub
        Dim Opcao As String = "/"
        TestarProcesso(Resposta)
        If Resposta Then
            ' The check box turns the "/" prefix into "/$"; the text itself is sent trimmed.
            If chkDebugMiscLookSymbol.Checked Then Opcao = "/$"
            Processo2.StandardInput.WriteLine(Opcao & Trim(txtDebugMiscLookSymbol.Text))
        End If

    End Sub

    Private Sub btnDebugRunFF_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugRunFF.Click

        DebugEnviarComando("f", 1)

    End Sub

    Private Sub btnDebugRunQuit_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugRunQuit.Click

        DebugEnviarComando("q", 0)

    End Sub

    Private Sub btnDebugRunRun_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugRunRun.Click

        DebugEnviarComando("r", 1)

    End Sub

    Private Sub btnDebugRunStep_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugRunStep.Click

        DebugEnviarComando("s", 1)

    End Sub

    Private Sub btnDebugRunTrace_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugRunTrace.Click

        DebugEnviarComando("t", 1)

    End Sub

    Private Sub btnDebugStateEnterVal_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateEnterVal.Click

        DebugEnviarComando("e", 2)

    End Sub

    Private Sub btnDebugStateMemory_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateMemory.Click

        ' Unless the list is cleared, an empty line splits the new dump from the old one; none is
        ' added to an empty list.
        If chkDebugStateMemoryLimpar.Checked = True Then
            lstDebugStateMemory.Items.Clear()
        Else
            If lstDebugStateMemory.Items.Count > 0 Then lstDebugStateMemory.Items.Add("")
        End If
        ' The mode is set before the send so the reply is filed; with the second box empty,
        ' DebugEnviarComando sends a count of 64.
        lstExecutar.Tag = "mm"
        DebugEnviarComando("m", 2)

    End Sub

    Private Sub btnDebugStatePokeVal_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStatePokeVal.Click

        DebugEnviarComando("p", 2)

    End Sub

    Private Sub btnDebugStateWriteReg_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateWriteReg.Click

        DebugEnviarComando("g", 2)

    End Sub

    Private Sub btnDebugStateWtchListRead_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateWtchListRead.Click

        TestarProcesso(Resposta)
        If Resposta Then
            lstExecutar.Tag = "wl"
            lstDebugStateWtchList.Items.Clear()
            Processo2.StandardInput.WriteLine("@?")
        End If

    End Sub

    Private Sub btnDebugStateWtchListWrite_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateWtchListWrite.Click

        TestarProcesso(Resposta)
        If Resposta Then
            lstExecutar.Tag = "wl"
            lstDebugStateWtchList.Items.Clear()
            Processo2.StandardInput.WriteLine("w?")
        End If

    End Sub

    Private Sub btnDebugStateWtchRead_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateWtchRead.Click

        DebugEnviarComando("@", 2)

    End Sub

    Private Sub btnDebugStateUnassemble_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateUnassemble.Click

        DebugEnviarComando("u", 2)

    End Sub

    Private Sub btnDebugStateWtchWrite_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugStateWtchWrite.Click

        DebugEnviarComando("w", 2)

    End Sub

    Private Sub btnDebugSticGramCopy_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugSticGramCopy.Click

        If Trim(txtDebugGram.Text) = "" Then Exit Sub
        Clipboard.SetText(txtDebugGram.Text)
        Dim Mensagem As String = "561"
        MensagemBusca(Mensagem)
        MsgBox(Mensagem, vbInformation, "")

    End Sub

    Private Sub btnDebugSticGramShot_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugSticGramShot.Click

        ' With the box unchecked the mode stays as it was, so the screenshot file is not opened.
        If chkDebugSticGramShot.Checked Then lstExecutar.Tag = "gs"
        DebugEnviarComando("gs", 0)

    End Sub

    Private Sub btnDebugSticGramText_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugSticGramText.Click

        ' The box is emptied and "gt" set before the send; each reply line is then appended with
        ' CrLf.
        lstExecutar.Tag = "gt"
        txtDebugGram.Text = ""
        DebugEnviarComando("gt", 2)

    End Sub

    Private Sub btnDebugSticNonInterrupt_Click(sender As System.Object, e As System.EventArgs) Handles btnDebugSticNonInterrupt.Click

        DebugEnviarComando("ni", 1)

    End Sub

    ''' <summary>
    ''' Sends the same command on every change of the box, checked or cleared; the state itself is
    ''' never sent. The other check box handlers below work the same way.
    ''' </summary>
    Private Sub chkDebugHistoryHistLog_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugHistoryHistLog.CheckStateChanged

        DebugEnviarComando("h", 0)

    End Sub

    Private Sub chkDebugSticDropRead_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticDropRead.CheckStateChanged

        DebugEnviarComando("%", 0)

    End Sub

    Private Sub chkDebugSticDropWrite_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticDropWrite.CheckStateChanged

        DebugEnviarComando("^", 0)

    End Sub

    Private Sub chkDebugSticFifoLoads_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticFifoLoads.CheckStateChanged

        DebugEnviarComando("$", 0)

    End Sub

    Private Sub chkDebugSticHaltBlanks_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticHaltBlanks.CheckStateChanged

        DebugEnviarComando("#", 0)

    End Sub

    Private Sub chkDebugSticHaltBusrq_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticHaltBusrq.CheckStateChanged

        DebugEnviarComando("bb", 0)

    End Sub

    Private Sub chkDebugSticHaltIntrm_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugSticHaltIntrm.CheckStateChanged

        DebugEnviarComando("bi", 0)

    End Sub

    Private Sub chkDebugRunStepTS_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugRunStepTS.CheckStateChanged

        DebugEnviarComando("z", 0)

    End Sub

    Private Sub chkDebugRunStepCPU_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles chkDebugRunStepCPU.CheckStateChanged

        DebugEnviarComando("x", 0)

    End Sub

    Private Sub lstExecutar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstExecutar.KeyDown

        ' KeyCode, not KeyValue: under Mono KeyValue also carries the Control bit.
        If e.KeyCode = Keys.F And e.Control Then frmBusca.ShowDialog()

    End Sub

    Private Sub lstExecutar_Leave(sender As System.Object, e As System.EventArgs) Handles lstExecutar.Leave

        ' Restores the short pop-up delay that MouseUp raised to 30 seconds for the status
        ' tooltip.
        tipDebug.AutoPopDelay = 5000
        tipDebug.SetToolTip(lstExecutar, "")

    End Sub

    Private Sub lstExecutar_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lstExecutar.MouseLeave

        tipDebug.SetToolTip(lstExecutar, "")

    End Sub

    Private Sub lstExecutar_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstExecutar.MouseUp

        ' A right-click on a status line builds a tooltip from fixed columns. The line needs more
        ' than 50 characters and blanks in columns 5, 10, 15 and 20; other lines leave the tooltip
        ' as it was.
        If lstExecutar.SelectedIndex = -1 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tipDebug.AutoPopDelay = 30000
            Dim Dados(3) As String
            Dados(0) = Trim(lstExecutar.Items(lstExecutar.SelectedIndex).ToString)
            If Len(Dados(0)) > 50 Then 'Tratar status
                If Trim(Mid(Dados(0), 5, 1)) = "" And Trim(Mid(Dados(0), 10, 1)) = "" And _
                    Trim(Mid(Dados(0), 15, 1)) = "" And Trim(Mid(Dados(0), 20, 1)) = "" Then 'OK
                    ' Columns 41 to 48 hold the flag letters; each letter found appends its name.
                    Dados(1) = Mid(Dados(0), 41, 8)
                    If InStr(Dados(1), "S") > 0 Then Dados(2) = Dados(2) & "Sign, "
                    If InStr(Dados(1), "C") > 0 Then Dados(2) = Dados(2) & "Carry, "
                    If InStr(Dados(1), "O") > 0 Then Dados(2) = Dados(2) & "Overflow, "
                    If InStr(Dados(1), "Z") > 0 Then Dados(2) = Dados(2) & "Zero, "
                    If InStr(Dados(1), "I") > 0 Then Dados(2) = Dados(2) & "Interrupt enable, "
                    If InStr(Dados(1), "D") > 0 Then Dados(2) = Dados(2) & "Double byte data, "
                    If InStr(Dados(1), "i") > 0 Then Dados(2) = Dados(2) & "Interruptible instruction (previous), "
                    If InStr(Dados(1), "q") > 0 Then Dados(2) = Dados(2) & "Interrupt asserted, "
                    If InStr(Dados(1), "b") > 0 Then Dados(2) = Dados(2) & "BUSQR asserted, "
                    If InStr(Dados(1), "Q") > 0 Then Dados(2) = Dados(2) & "Interrupt being taken, "
                    If InStr(Dados(1), "B") > 0 Then Dados(2) = Dados(2) & "CPU halted by BUSQR"
                    ' Drops the comma after the last name; "CPU halted by BUSQR" has none, so when
                    ' it comes last nothing is cut.
                    If Len(Dados(2)) > 0 Then
                        If Strings.Right(Dados(2), 2) = ", " Then Dados(2) = Strings.Left(Dados(2), Len(Dados(2)) - 2)
                    End If
                    ' Registers are columns 1 to 39, the instruction columns 51 to 68, and the
                    ' cycle count the last eight characters, trimmed.
                    Dados(3) = "Registers: " & Strings.Left(Dados(0), 39) & vbLf & _
                               "Flags: " & Dados(2) & vbLf & _
                               "Instruction: " & Mid(Dados(0), 51, 18) & vbLf & _
                               "Cycle count: " & Trim(Strings.Right(Dados(0), 8))
                    tipDebug.SetToolTip(lstExecutar, Dados(3))
                End If
            End If
        Else
            ' Any other mouse button clears the tooltip.
            tipDebug.SetToolTip(lstExecutar, "")
        End If

    End Sub

    Private Sub menDebugBotoesCancela_Click(sender As System.Object, e As System.EventArgs) Handles menDebugBotoesCancela.Click

        Executor.Dispose()
        ' Resets the main form's debug button and check, and restores the window state kept in
        ' this button's Tag, before the form is disposed.
        frmPrincipal.btnJzIntvDebug.Tag = ""
        frmPrincipal.btnCodigoDebug.Checked = False
        frmPrincipal.WindowState = menDebugBotoesCancela.Tag
        Me.Dispose()
        ' Under Mono a dialog that ends by Dispose leaves the window below it disabled.
        frmPrincipal.Enabled = True

    End Sub

    Private Sub rdbDebugMiscOutFormat1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbDebugMiscOutFormat1.CheckedChanged

        ' A change of radio selection raises CheckedChanged on both the button that loses the
        ' check and the one that gains it. So each switch sends two "o" commands, each carrying
        ' its own button's number.
        DebugEnviarComando("o0", 0)

    End Sub

    Private Sub rdbDebugMiscOutFormat2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbDebugMiscOutFormat2.CheckedChanged

        DebugEnviarComando("o1", 0)

    End Sub

    Private Sub rdbDebugMiscOutFormat3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbDebugMiscOutFormat3.CheckedChanged

        DebugEnviarComando("o2", 0)

    End Sub

    Private Sub rdbDebugMiscOutFormat4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbDebugMiscOutFormat4.CheckedChanged

        DebugEnviarComando("o3", 0)

    End Sub

    Private Sub txtDebugParm1_Leave(sender As Object, e As System.EventArgs) Handles txtDebugParm1.Leave

        DefineTooltip()

    End Sub

    Private Sub txtDebugParm2_Leave(sender As Object, e As System.EventArgs) Handles txtDebugParm2.Leave

        DefineTooltip()

    End Sub

    Private Sub TestarProcesso(ByRef Resposta As Boolean)

        ' A Processo2 that is Nothing or has no process behind it throws here, and the Catch turns
        ' that into False.
        Try
            ' Under Mono ProcessName keeps answering after the exit, so the exit is asked as well.
            If Processo2.HasExited Then Resposta = False : Exit Sub
            ' Reading ProcessName is only a check that throws when the process is gone; the value
            ' is not used.
            Dim Rs As String = Processo2.ProcessName
        Catch
            Resposta = False
            Exit Sub
        End Try
        ' Reached only when both checks passed.
        Resposta = True

    End Sub

    ''' <summary>
    ''' The buttons that take #1/#2 show as tooltip the command they would send with these values,
    ''' with the defaults of DebugEnviarComando.
    ''' </summary>
    Private Sub DefineTooltip()
        ' Botoes and Opcoes pair by index, so both must keep the same order and length; the first
        ' seven are the commands sent with QtParms 1.
        Dim Botoes() As Control = {btnDebugRunRun, btnDebugRunStep, btnDebugRunTrace, btnDebugRunFF, btnDebugBreakSet, btnDebugBreakUnset, btnDebugSticNonInterrupt,
            btnDebugHistoryPrint, btnDebugStateEnterVal, btnDebugStatePokeVal, btnDebugStateWriteReg, btnDebugStateWtchRead, btnDebugStateWtchWrite,
            btnDebugStateUnassemble, btnDebugStateMemory, btnDebugSticGramText}
        Dim Opcoes() As String = {"r", "s", "t", "f", "b", "n", "ni", "!", "e", "p", "g", "@", "w", "u", "m", "gt"}
        Dim Parms(1) As String
        For i = 0 To UBound(Botoes)
            Parms(0) = Trim(txtDebugParm1.Text)
            Parms(1) = Trim(txtDebugParm2.Text)
            ' The first seven take #1 only.
            If i < 7 Then Parms(1) = ""
            ' The defaults copy DebugEnviarComando: with both boxes empty, "m" shows "m 40" (64 in
            ' hex) and "u" shows "u 10".
            If Opcoes(i) = "!" And Val(Parms(0)) = 0 Then Parms(0) = "40"
            If Opcoes(i) = "u" And Parms(1) = "" Then Parms(1) = "10"
            If (Opcoes(i) = "m" Or Opcoes(i) = "gt") And Parms(1) = "" Then Parms(1) = "64"
            If Opcoes(i) = "m" Then Parms(1) = Hex(Val(Parms(1)))
            ' The "gt" limits of DebugEnviarComando are not applied here, so a tooltip can show a
            ' value that is sent as 64 or 0.
            tipDebug.SetToolTip(Botoes(i), Opcoes(i) & Parms(0) & " " & Parms(1))
        Next
    End Sub

    ''' <summary>
    ''' Builds Opcao, the first value, a space and the second value, and writes it only if
    ''' TestarProcesso finds the process. QtParms 0 sends neither value, 1 only the first, 2 both.
    ''' For "r" with boxes "100" and "7", QtParms 1 gives "r100 ", trailing space included.
    ''' </summary>
    Private Sub DebugEnviarComando(ByRef Opcao As String, ByVal QtParms As Integer)

        Dim Parms(1) As String
        Parms(0) = Trim(txtDebugParm1.Text)
        Parms(1) = Trim(txtDebugParm2.Text)
        TestarProcesso(Resposta)
        If Resposta = True Then
            If QtParms = 0 Then Parms(0) = "" : Parms(1) = ""
            If QtParms = 1 Then Parms(1) = ""
            If QtParms = 2 And Parms(1) = "" Then
                If Opcao = "u" Then Parms(1) = "10"
                If Opcao = "m" Or Opcao = "gt" Then Parms(1) = "64"
            End If
            If Opcao = "gt" Then
                ' Parms(0) = 0 stores the number as the string "0".
                If Val(Parms(0)) > 64 Then Parms(0) = 0
                ' A second value above 64 becomes 64, and a first value above 64 becomes 0.
                If Val(Parms(1)) > 64 Then Parms(1) = "64"
            End If
            ' A first value that is 0, empty or not numeric gives "!" its default of 40.
            If Opcao = "!" And Val(Parms(0)) = 0 Then Parms(0) = "40"
            ' The count for "m" is sent in hex (64 becomes 40); the box keeps it in decimal, as it is read.
            If Opcao = "m" Then txtDebugParm2.Text = Val(Parms(1)) : Parms(1) = Hex(Val(Parms(1)))
            ' With QtParms 0 the line is Opcao and one space, as in "q ".
            Processo2.StandardInput.WriteLine(Opcao & Parms(0) & " " & Parms(1))
        End If

    End Sub

End Class
